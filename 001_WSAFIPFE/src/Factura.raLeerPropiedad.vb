' Turns a dotted path such as "remito.arrayMercaderias.codigo" into one value and returns it as a
' string. The value is read from a web-service response already held in fields of Factura. The
' path is first split into up to four upper-cased segments. A branch is then picked by the
' operation name in cMetodo and, inside it, by Modo: the test side reads the plain fields and the
' types in raAFIPTest or rhAFIPTest, the other side reads the "Real" fields and the raAFIP or
' rhAFIP types. Known segment words pick nested members or array counts, and any other segment is
' looked up by reflection as a public instance property, ignoring case. A failed read is caught,
' leaves the result empty and writes error 199 plus a message into iUltimoNumeroError and
' strUltimoMensajeError, so the matching response field has to be filled before this method is
' asked about it.
Partial Public Class Factura

    ''' <summary>
    ''' Returns the requested value as text. It returns an empty string when cMetodo names no known
    ''' operation, when the path lands on a branch that assigns nothing, or when a read fails.
    ''' cMetodo is upper-cased but not trimmed, so leading or trailing spaces keep it from matching
    ''' any Case. cTexto is the dotted path. nIndice picks the element when the path ends on an
    ''' array item, counting from zero as VB arrays do. cMetodo and cTexto must not be Nothing: Trim
    ''' and ToUpper run before any Try, so a Nothing argument raises to the caller instead of being
    ''' recorded as error 199.
    ''' </summary>
    Friend Function raLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String

        Dim bOk As Boolean
        ' The four segments of the path, filled left to right. A segment the path does not reach
        ' stays empty. Besides steering the Select Case blocks, all four are joined with no
        ' separator into the error message written by every Catch below.
        Dim cPropiedad1 As String = ""
        Dim cRes As String
        Dim cPropiedad2 As String = ""
        Dim cPropiedad3 As String = ""
        Dim cPropiedad4 As String = ""
        Dim i As Integer
        ' Holds the property value as Object, so a property of any type can be turned into text
        ' with ToString. A property that holds Nothing makes that ToString call fail, and the
        ' failure is recorded as an error rather than returned as an empty string.
        Dim rr As Object = Nothing

        ' Trimmed and upper-cased once, because every Case literal below is also upper-cased at
        ' run time; this lets "Remito", "REMITO" and "remito" all match. The reflection lookups
        ' pass IgnoreCase, so the upper-cased segments still find properties declared in mixed
        ' case.
        cTexto = cTexto.Trim.ToUpper
        ' Default result. It is returned unchanged when no Case matches, when a matched Case has
        ' an empty body, and when an exception fires before the assignment inside a branch.
        cRes = ""

        cMetodo = cMetodo.ToUpper

        bOk = True

        ' Takes the text before the first dot as the first segment and keeps the rest for the next
        ' step. For "remito.arrayMercaderias.codigo" this gives REMITO and leaves
        ' ARRAYMERCADERIAS.CODIGO. A path with no dot becomes the whole first segment and empties
        ' cTexto, so every later segment comes out empty. A leading dot, as in ".X", gives an
        ' empty first segment, which matches no Case literal and finds no property.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cPropiedad1 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cPropiedad1 = cTexto
            cTexto = ""
        End If

        ' Same peel on the remainder. Continuing the example, ARRAYMERCADERIAS becomes the second
        ' segment and CODIGO remains. Two dots in a row, as in "A..B", give an empty segment here;
        ' an empty segment matches no keyword and finds no property through reflection.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cPropiedad2 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If

        ' CODIGO has no dot, so it becomes the third segment and cTexto is emptied. From then on
        ' IndexOf returns -1 and the following segment is set to the empty string, so shorter
        ' paths never leave stale text in the later segments.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cPropiedad3 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If

        ' Fourth and last peel. Anything after a fourth dot stays in cTexto and is never read:
        ' "A.B.C.D.E" gives D here and drops E. No branch below selects on cPropiedad4, so it only
        ' shows up in error messages.
        i = cTexto.IndexOf(".")
        If i >= 0 Then
            cPropiedad4 = cTexto.Substring(0, i)
            cTexto = cTexto.Substring(i + 1)
        Else
            cPropiedad4 = cTexto
            cTexto = ""
        End If
        ' Dispatch on the operation name. Each Case lists alias spellings with rc, rh or ra
        ' prefixes, upper-cased at run time to compare with cMetodo. VB runs the first Case whose
        ' list contains the value and skips the rest. A name that appears in two Case lines is
        ' therefore served only by the earlier one.
        Select Case cMetodo
            ' The stored error description and code are returned directly, without looking at Modo
            ' or the path. These two branches are also the only ones outside a Try.
            Case "rcErrorDescripcion1".ToUpper, "rhErrorDescripcion1".ToUpper
                Return rcErrorDescripcion1
            Case "rcErrorCodigo1".ToUpper, "rhErrorCodigo1".ToUpper
                Return rcErrorCodigo1

            ' Reads the response in xrarespuestaconsultarEstadoremito, or its Real counterpart. If
            ' the first segment names the array (ESTADO, ESTADOS, ARRAYESTADO, ARRAYRESTADOS or
            ' ARRAYESTADOS), the path goes into arrayEstadosRemito. Any other first segment is
            ' read straight off the top-level return object.
            Case "rcConsultarRemitoEstado".ToUpper, "raConsultarRemitoEstado".ToUpper
                ' Modo chooses between two copies of the same logic: the test side uses fields
                ' without "Real" and the raAFIPTest or rhAFIPTest types, the other side uses the
                ' "Real" fields and the raAFIP or rhAFIP types. A PropertyInfo from one
                ' namespace's type is only used on objects of that same side.
                If Modo = modoFiscal.Test Then
                    ' Any read in this Try can fail in several ways. The response field may be
                    ' Nothing, GetProperty returns Nothing for a segment with no matching public
                    ' property, nIndice may be outside the array, and a property holding Nothing
                    ' fails on ToString. All of these end in the Catch, which turns them into
                    ' error 199.
                    Try
                        Select Case cPropiedad1
                            Case "estado".ToUpper, "estados".ToUpper, "arrayestado".ToUpper, "arrayrestados".ToUpper, "arrayestados".ToUpper


                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        ' ESTADOS.ITEMCANTIDAD returns the element count; for
                                        ' example, three entries give "3", and a caller can then
                                        ' loop nIndice from 0 to 2. There is no Nothing check on
                                        ' this path, so an absent array goes to the Catch instead
                                        ' of giving "0".
                                        cRes = xrarespuestaconsultarEstadoremito.arrayEstadosRemito.Length.ToString
                                    Case Else
                                        ' Any other second segment names a property of one
                                        ' HistorialRemitoType element. The path "estados.x" with
                                        ' nIndice 1 reads property X from the second element.
                                        ' Segments after the second are ignored here.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.HistorialRemitoType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrarespuestaconsultarEstadoremito.arrayEstadosRemito(nIndice), Nothing)
                                        cRes = rr.ToString
                                End Select


                            Case Else
                                ' With no array keyword, the first segment itself is the property
                                ' name on ConsultarEstadosRemitoReturnType, read from the whole
                                ' response object. The remaining segments play no part.
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.ConsultarEstadosRemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrarespuestaconsultarEstadoremito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        ' Records the failure for the caller. 199 goes into iUltimoNumeroError,
                        ' and the message joins the exception text, " error propiedad", the four
                        ' segments and nIndice with no separators. For path ESTADOS.FOO with index
                        ' 0 the tail reads "error propiedadESTADOSFOO0". cRes keeps what it held,
                        ' normally empty, and is still returned. This method writes the error
                        ' fields only on failure and never clears them, so they can keep an older
                        ' failure after a later success.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    ' The production side repeats the test logic step by step but reads
                    ' xraRealrespuestaconsultarEstadoremito and the raAFIP types. The two sides
                    ' answer the same paths only as long as both are edited together.
                    Try
                        Select Case cPropiedad1
                            Case "estado".ToUpper, "estados".ToUpper, "arrayestado".ToUpper, "arrayrestados".ToUpper, "arrayestados".ToUpper


                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        ' Count from the Real response. As on the test side, there
                                        ' is no Nothing guard, so a missing array gives error 199
                                        ' and an empty result, not "0".
                                        cRes = xraRealrespuestaconsultarEstadoremito.arrayEstadosRemito.Length.ToString
                                    Case Else
                                        ' The property is resolved on raAFIP.HistorialRemitoType,
                                        ' and the element is chosen by nIndice from the Real
                                        ' array. A negative index or one equal to Length raises an
                                        ' index exception, which the Catch records.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.HistorialRemitoType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRealrespuestaconsultarEstadoremito.arrayEstadosRemito(nIndice), Nothing)
                                        cRes = rr.ToString
                                End Select


                            Case Else
                                ' Top-level property of the Real estados response, chosen by the
                                ' first segment alone, as on the test side.
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.ConsultarEstadosRemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealrespuestaconsultarEstadoremito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        ' Same failure record as on the test side. nIndice is appended to the
                        ' message even when the path never used it, so a message ending in "0"
                        ' does not by itself mean an array was indexed.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Six aliases across the emisor, autorizador and receptor queries all read the single
            ' field xrhrespuestaconsultarremitoemisor (or its Real twin). The path syntax is the
            ' same for all of them: REMITOS.ITEMCANTIDAD for the count, REMITOS.X with nIndice for
            ' property X of one InfoRemitoType element, or a bare property name of
            ' ConsultarRemitosReturnType.
            Case "rcConsultarRemitoPorEmisor".ToUpper, "rcConsultarRemitoPorAutorizador".ToUpper, "rcConsultarRemitoPorReceptor".ToUpper, "rhConsultarRemitoPorEmisor".ToUpper, "rhConsultarRemitoPorAutorizador".ToUpper, "rhConsultarRemitoPorReceptor".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "remito".ToUpper, "remitos".ToUpper, "arrayremito".ToUpper, "arrayremitos".ToUpper

                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        ' An empty array gives "0" through Length. An array that
                                        ' is Nothing fails into the Catch, because this path has
                                        ' no Nothing check.
                                        cRes = xrhrespuestaconsultarremitoemisor.arrayRemitos.Length.ToString
                                    Case Else
                                        ' For example, with four remitos and nIndice 3, REMITOS.X
                                        ' reads X from the last one; with nIndice 4 the index
                                        ' exception is recorded as error 199 and the result is
                                        ' empty.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.InfoRemitoType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhrespuestaconsultarremitoemisor.arrayRemitos(nIndice), Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case Else
                                ' The first segment is looked up on ConsultarRemitosReturnType and
                                ' read from the whole response. Array keywords never reach here,
                                ' because the Case above catches REMITO, REMITOS, ARRAYREMITO and
                                ' ARRAYREMITOS first.
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.ConsultarRemitosReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhrespuestaconsultarremitoemisor, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    ' Production twin: it reads xrhRealrespuestaconsultarremitoemisor and resolves
                    ' properties on the rhAFIP types. The keywords and the order of checks match
                    ' the test side.
                    Try
                        Select Case cPropiedad1
                            Case "remito".ToUpper, "remitos".ToUpper, "arrayremito".ToUpper, "arrayremitos".ToUpper

                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        cRes = xrhRealrespuestaconsultarremitoemisor.arrayRemitos.Length.ToString
                                    Case Else
                                        ' Element property lookup on rhAFIP.InfoRemitoType,
                                        ' applied to arrayRemitos(nIndice) of the Real response.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.InfoRemitoType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRealrespuestaconsultarremitoemisor.arrayRemitos(nIndice), Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.ConsultarRemitosReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealrespuestaconsultarremitoemisor, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Covers single-remito queries and the last-issued query. All of these read one
            ' response field, xraRespuestaConsultarRemito, or its Real twin. Paths starting with
            ' REMITO or REMITOOUTPUT go into .remito and may use a third segment. Any other first
            ' segment is a property of ConsultarRemitoReturnType, read from the whole response.
            Case "rcConsultarRemito".ToUpper, "rhConsultarRemito".ToUpper, "rcconsultarUltimoRemitoEmitido".ToUpper, "rhconsultarUltimoRemitoEmitido".ToUpper, "raConsultarRemito".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            ' QR matches but assigns nothing, so the path QR returns an empty
                            ' string with no error recorded. The same is true of REMITO.QR a few
                            ' lines below.
                            Case "qr".ToUpper
                            Case "remito".ToUpper, "remitooutput".ToUpper
                                Select Case cPropiedad2
                                    Case "qr".ToUpper
                                    ' REMITO.REMITO.X, with REMITOOUTPUT allowed in either place,
                                    ' reads property X of the remito through the third segment. It
                                    ' reaches the same value as the shorter REMITO.X handled by
                                    ' the Case Else of this inner Select.
                                    Case "remito".ToUpper, "remitooutput".ToUpper
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.RemitoOutputType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRespuestaConsultarRemito.remito, Nothing)
                                        cRes = rr.ToString

                                    ' REMITO.MERCADERIAS.ITEMCANTIDAD counts the goods lines and
                                    ' gives "0" when arrayMercaderias is Nothing.
                                    ' REMITO.MERCADERIAS.X with nIndice reads property X of that
                                    ' element through MercaderiaType. The Nothing check covers
                                    ' only the array: if remito itself is Nothing, the access
                                    ' fails into the Catch.
                                    Case "arraymercaderia".ToUpper, "arraymercaderias".ToUpper, "mercaderia".ToUpper, "mercaderias".ToUpper
                                        Select Case cPropiedad3
                                            Case "itemcantidad".ToUpper
                                                If xraRespuestaConsultarRemito.remito.arrayMercaderias Is Nothing Then
                                                    cRes = "0"
                                                Else
                                                    cRes = xraRespuestaConsultarRemito.remito.arrayMercaderias.Length.ToString
                                                End If

                                            Case Else
                                                ' For example, two goods lines give ITEMCANTIDAD
                                                ' "2". Then REMITO.MERCADERIAS.X with nIndice 0 or 1
                                                ' reads one line, and nIndice 2 is recorded as error
                                                ' 199.
                                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.MercaderiaType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                rr = propertyInfo.GetValue(xraRespuestaConsultarRemito.remito.arrayMercaderias(nIndice), Nothing)
                                                cRes = rr.ToString
                                        End Select

                                    ' Same pattern for arrayContingencias with ContingenciaType. A
                                    ' Nothing array counts as "0", but asking for an element of it
                                    ' raises inside the Try and ends in the Catch.
                                    Case "arraycontingencia".ToUpper, "arraycontingencias".ToUpper, "contingencia".ToUpper, "contingencias".ToUpper
                                        Select Case cPropiedad3
                                            Case "itemcantidad".ToUpper
                                                If xraRespuestaConsultarRemito.remito.arrayContingencias Is Nothing Then
                                                    cRes = "0"

                                                Else

                                                    cRes = xraRespuestaConsultarRemito.remito.arrayContingencias.Length.ToString
                                                End If

                                            Case Else
                                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.ContingenciaType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                rr = propertyInfo.GetValue(xraRespuestaConsultarRemito.remito.arrayContingencias(nIndice), Nothing)
                                                cRes = rr.ToString
                                        End Select

                                    ' The leyendas aliases match but have no body, so such a path
                                    ' returns "" and records no error.
                                    Case "arrayleyendas".ToUpper, "arrayleyendas".ToUpper, "leyenda".ToUpper, "leyendas".ToUpper
                                    ' TIPORECEPTOR gives an empty string on purpose here, before
                                    ' any reflection, so it never reaches the Case Else lookup on
                                    ' RemitoOutputType.
                                    Case "tiporeceptor".ToUpper
                                        cRes = ""

                                    ' DATOSAUTORIZACION, DATOSEMISION and DATOSAUTAFIP all read
                                    ' from remito.datosAutorizacion, with the third segment
                                    ' resolved on RemitoAutorizacionType. The inner Select has
                                    ' only a Case Else, so every third segment goes to reflection.
                                    ' A missing third segment finds no property and fails into the
                                    ' Catch.
                                    Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAUTAFIP".ToUpper

                                        Select Case cPropiedad3
                                            Case Else
                                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.RemitoAutorizacionType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                rr = propertyInfo.GetValue(xraRespuestaConsultarRemito.remito.datosAutorizacion, Nothing)
                                                cRes = rr.ToString
                                        End Select
                                    Case Else
                                        ' Any other second segment is a property of the remito
                                        ' itself. REMITO.X reads X through RemitoOutputType, and
                                        ' segments after the second are ignored.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.RemitoOutputType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRespuestaConsultarRemito.remito, Nothing)
                                        cRes = rr.ToString
                                End Select

                            Case Else

                                ' A first segment that is neither QR, REMITO nor REMITOOUTPUT is
                                ' read as a top-level property of ConsultarRemitoReturnType.
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.ConsultarRemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarRemito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    ' Production twin of the remito branch. It reads
                    ' xraRealRespuestaConsultarRemito and uses the raAFIP types in the same places
                    ' as the test side, including the same Nothing checks on the two arrays.
                    Try
                        Select Case cPropiedad1
                            Case "qr".ToUpper
                            Case "remito".ToUpper, "remitooutput".ToUpper
                                Select Case cPropiedad2
                                    Case "qr".ToUpper
                                    Case "remito".ToUpper, "remitooutput".ToUpper
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.RemitoOutputType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRealRespuestaConsultarRemito.remito, Nothing)
                                        cRes = rr.ToString

                                    Case "arraymercaderia".ToUpper, "arraymercaderias".ToUpper, "mercaderia".ToUpper, "mercaderias".ToUpper
                                        Select Case cPropiedad3
                                            Case "itemcantidad".ToUpper
                                                ' The count is guarded on the array as on the test
                                                ' side: Nothing gives "0" and an empty array gives
                                                ' "0" through Length.
                                                If xraRealRespuestaConsultarRemito.remito.arrayMercaderias Is Nothing Then
                                                    cRes = "0"
                                                Else
                                                    cRes = xraRealRespuestaConsultarRemito.remito.arrayMercaderias.Length.ToString
                                                End If


                                            Case Else
                                                ' Element property on raAFIP.MercaderiaType, read
                                                ' from the Real remito's goods line chosen by
                                                ' nIndice.
                                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.MercaderiaType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarRemito.remito.arrayMercaderias(nIndice), Nothing)
                                                cRes = rr.ToString
                                        End Select

                                    Case "arraycontingencia".ToUpper, "arraycontingencias".ToUpper, "contingencia".ToUpper, "contingencias".ToUpper
                                        Select Case cPropiedad3
                                            Case "itemcantidad".ToUpper
                                                ' Contingency count on the Real remito; a Nothing
                                                ' array gives "0" and a non-empty one its Length as
                                                ' text.
                                                If xraRealRespuestaConsultarRemito.remito.arrayContingencias Is Nothing Then
                                                    cRes = "0"
                                                Else

                                                    cRes = xraRealRespuestaConsultarRemito.remito.arrayContingencias.Length.ToString
                                                End If

                                            Case Else
                                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.ContingenciaType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarRemito.remito.arrayContingencias(nIndice), Nothing)
                                                cRes = rr.ToString
                                        End Select

                                    Case "arrayleyendas".ToUpper, "arrayleyendas".ToUpper, "leyenda".ToUpper, "leyendas".ToUpper
                                    Case "tiporeceptor".ToUpper
                                        cRes = ""
                                    Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAUTAFIP".ToUpper

                                        Select Case cPropiedad3
                                            Case Else
                                                ' Authorization data for the Real remito, with the
                                                ' third segment resolved on
                                                ' raAFIP.RemitoAutorizacionType.
                                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.RemitoAutorizacionType).GetProperty(cPropiedad3, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarRemito.remito.datosAutorizacion, Nothing)
                                                cRes = rr.ToString
                                        End Select
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.RemitoOutputType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRealRespuestaConsultarRemito.remito, Nothing)
                                        cRes = rr.ToString
                                End Select

                            Case Else

                                ' Top-level property of the Real ConsultarRemitoReturnType, read
                                ' from the whole response.
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.ConsultarRemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarRemito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If


            ' Paths for this response: EVENTO.X reads X from the evento member, RESULTADO returns
            ' resultado as text, and any other first segment is read from the whole response
            ' through OperacionReturnType. For the two lookups that use a second segment, later
            ' segments are ignored.
            Case "rcInformarContingencia".ToUpper, "rhInformarContingencia".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRespuestaInformarContingencia.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                ' This Select on cPropiedad2 has no cases, so any second segment
                                ' after RESULTADO is accepted and ignored.
                                Select Case cPropiedad2
                                End Select
                                ' If resultado holds Nothing, ToString fails and the Catch records
                                ' 199; otherwise its own ToString form is returned.
                                cRes = xrhRespuestaInformarContingencia.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaInformarContingencia, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    ' Production twin. It reads xrhRealRespuestaInformarContingencia with the
                    ' rhAFIP types, with the same three paths.
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRealRespuestaInformarContingencia.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRealRespuestaInformarContingencia.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaInformarContingencia, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Same three-way shape as the contingency branch: EVENTO.X, RESULTADO, or a top-level
            ' property of OperacionReturnType. Here it reads the ModificarViaje response fields.
            Case "rcModificarViaje".ToUpper, "rhModificarViaje".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRespuestaModificarViaje.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRespuestaModificarViaje.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaModificarViaje, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    ' Production twin of ModificarViaje, reading xrhRealRespuestaModificarViaje
                    ' with the rhAFIP types.
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRealRespuestaModificarViaje.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRealRespuestaModificarViaje.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaModificarViaje, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Reflection is the only route here. The single Case Else treats the first segment as
            ' a property name of ConfirmarRecepcionMercaderiaReturnType, read from
            ' xraRespuestaRegistrar or its Real twin. Later segments are ignored. This Case comes
            ' first, so its rc and ra aliases take precedence over any later Case listing the same
            ' names.
            Case "rcRegistrarRecepcionMercaderia".ToUpper, "rcRegistrarRecepcionMercadaeria".ToUpper, "rcRegistrarRecepcion".ToUpper, "raRegistrarRecepcionMercadaeria".ToUpper, "raRegistrarRecepcion".ToUpper, "raRegistrarRecepcionMercaderia".ToUpper
                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad1
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.ConfirmarRecepcionMercaderiaReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaRegistrar, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try

                        ' The Select has only a Case Else, so every first segment, even an empty
                        ' one, goes to reflection. An empty or unknown name ends as error 199.
                        Select Case cPropiedad1
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.ConfirmarRecepcionMercaderiaReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaRegistrar, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Reingreso paths: EVENTO.X resolves X on CodigoDescripcionType, RESULTADO returns
            ' resultado as text, and any other first segment is looked up on OperacionReturnType.
            ' The response comes from xrhRespuestaRegistrar, the same field the rh recepcion
            ' branch below reads.
            Case "rhRegistrarReingreso".ToUpper, "rcRegistrarReingreso".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRespuestaRegistrar.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRespuestaRegistrar.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaRegistrar, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        ' Production evento lookup for reingreso, on
                                        ' rhAFIP.CodigoDescripcionType and
                                        ' xrhRealRespuestaRegistrar.evento.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRealRespuestaRegistrar.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRealRespuestaRegistrar.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaRegistrar, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' RCREGISTRARRECEPCIONMERCADAERIA and RCREGISTRARRECEPCION are already taken by an
            ' earlier Case, so only the two rh aliases reach this block. EVENTO and RESULTADO read
            ' xrhRespuestaRegistrar as in the reingreso branch. The Case Else differs: the
            ' property is resolved on MercaderiaKgType and read from
            ' xrhRegistrarRecepcionMercaderia rather than from the response.
            Case "rcRegistrarRecepcionMercadaeria".ToUpper, "rcRegistrarRecepcion".ToUpper, "rhRegistrarRecepcionMercadaeria".ToUpper, "rhRegistrarRecepcion".ToUpper
                '  si hay que devolver algun dato de la respuesta
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRespuestaRegistrar.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRespuestaRegistrar.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.MercaderiaKgType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRegistrarRecepcionMercaderia, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRealRespuestaRegistrar.evento, Nothing)
                                        cRes = rr.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRealRespuestaRegistrar.resultado.ToString
                            Case Else
                                ' Production Case Else for the rh recepcion aliases: the property
                                ' is resolved on rhAFIP.MercaderiaKgType and read from
                                ' xrhRealRegistrarRecepcionMercaderia.
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.MercaderiaKgType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRegistrarRecepcionMercaderia, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Four aliases, including the ones ending in 2, read the same
            ' xrarespuestaautorizarremito field or its Real twin. RESULTADO gives resultado as
            ' text, and any other first segment is a property of AutorizarRemitoReturnType.
            Case "rcAutorizarRemito".ToUpper, "raAutorizarRemito".ToUpper, "rcAutorizarRemito2".ToUpper, "raAutorizarRemito2".ToUpper
                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrarespuestaautorizarremito.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.AutorizarRemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrarespuestaautorizarremito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                ' Production RESULTADO for authorization. Any second segment is
                                ' ignored because the inner Select above has no cases.
                                cRes = xraRealrespuestaautorizarremito.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.AutorizarRemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealrespuestaautorizarremito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try

                End If
            ' Anulación paths are checked in this order: RESULTADO first, then EVENTO.X on
            ' CodigoDescripcionType, then a top-level property of OperacionReturnType. The order
            ' only matters for readability, since the keywords do not overlap.
            Case "rcAnularRemito".ToUpper, "rhAnularRemito".ToUpper
                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRespuestaAnularRemito.resultado.ToString
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRespuestaAnularRemito.evento, Nothing)
                                        cRes = rr.ToString
                                End Select

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaAnularRemito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                Select Case cPropiedad2
                                End Select
                                cRes = xrhRealRespuestaAnularRemito.resultado.ToString
                            Case "evento".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        ' Production evento lookup for anulación, on
                                        ' rhAFIP.CodigoDescripcionType applied to
                                        ' xrhRealRespuestaAnularRemito.evento.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xrhRealRespuestaAnularRemito.evento, Nothing)
                                        cRes = rr.ToString
                                End Select


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaAnularRemito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Eight alias spellings for generating a remito share one response field. REMITO,
            ' REMITOOUTPUT and REMITODATOSAUTORIZACION all go into remitoDatosAutorizacion, with
            ' the second segment resolved on RemitoDatosAutorizacionType. For example, REMITO.X
            ' reads X of that member. Any other first segment is a property of RemitoReturnType.
            Case "rcremitoGenerar".ToUpper, "rcEmitirRemito".ToUpper, "rcGenerarRemito".ToUpper, "rcRemitoGenerar".ToUpper, "raremitoGenerar".ToUpper, "raEmitirRemito".ToUpper, "raGenerarRemito".ToUpper, "raRemitoGenerar".ToUpper
                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                ' Unlike several other branches, RESULTADO here has no inner
                                ' Select; the second segment is simply not used.
                                cRes = xraRespuestaRemito.resultado.ToString
                            Case "remitooutput".ToUpper, "remito".ToUpper, "remitoDatosAutorizacion".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.RemitoDatosAutorizacionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRespuestaRemito.remitoDatosAutorizacion, Nothing)
                                        cRes = rr.ToString
                                End Select

                            Case Else

                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.RemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaRemito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                cRes = xraRealRespuestaRemito.resultado.ToString
                            Case "remitooutput".ToUpper, "remito".ToUpper, "remitoDatosAutorizacion".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        ' Production lookup on raAFIP.RemitoDatosAutorizacionType
                                        ' for the authorization data in xraRealRespuestaRemito.
                                        Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.RemitoDatosAutorizacionType).GetProperty(cPropiedad2, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                        rr = propertyInfo.GetValue(xraRealRespuestaRemito.remitoDatosAutorizacion, Nothing)
                                        cRes = rr.ToString
                                End Select

                            Case Else

                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.RemitoReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaRemito, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Conductor change: RESULTADO gives resultado as text, and any other first segment is
            ' resolved on ModificarConductorType and read from the response field,
            ' xraRespuestaModificarConductor or its Real twin.
            Case "rcmodificarconductor".ToUpper, "ramodificarconductor".ToUpper
                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                cRes = xraRespuestaModificarConductor.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.ModificarConductorType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaModificarConductor, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                cRes = xraRealRespuestaModificarConductor.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.ModificarConductorType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaModificarConductor, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try

                End If



            ' The four convalidación aliases, including the correction ones, all read
            ' xraRespuestaConvalidarEmisor or its Real twin. RESULTADO gives resultado as text,
            ' and any other first segment is a property of ConvalidarEmisorReturnType.
            Case "rconvalidaremisor".ToUpper, "raconvalidaremisor".ToUpper, "rccorregironvalidacionemisor".ToUpper, "racorregironvalidacionemisor".ToUpper

                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                cRes = xraRespuestaConvalidarEmisor.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.ConvalidarEmisorReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConvalidarEmisor, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try

                        Select Case cPropiedad1
                            Case "resultado".ToUpper
                                cRes = xraRealRespuestaConvalidarEmisor.resultado.ToString
                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.ConvalidarEmisorReturnType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConvalidarEmisor, Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If


            ' Lookup-list responses use a flatter path: the first segment is either ITEMCANTIDAD
            ' or a property of one element chosen by nIndice, with no array keyword in front. For
            ' example, with three domicilios ITEMCANTIDAD gives "3", and path X with nIndice 2
            ' reads X of the last element.
            Case "rcConsultarCodigoDomicilio".ToUpper, "raConsultarCodigoDomicilio".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                ' The Nothing check is on the whole response, not on the array,
                                ' unlike the remito branch. A missing response gives "0", but a
                                ' response whose arrayDomicilios is Nothing fails into the Catch.
                                If xraRespuestaConsultarCodigosDomicilio Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarCodigosDomicilio.arrayDomicilios.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarCodigosDomicilio.arrayDomicilios(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                ' Same guard on the Real response, so the count is "0" only when
                                ' the whole response is Nothing.
                                If xraRealRespuestaConsultarCodigosDomicilio Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarCodigosDomicilio.arrayDomicilios.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarCodigosDomicilio.arrayDomicilios(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' The same alias is listed twice, so only RACONSULTARPAISES, in any casing, selects
            ' this block. Elements are read through PaisType instead of the CodigoDescripcionType
            ' used by the other lookup lists.
            Case "raConsultarPaises".ToUpper, "raConsultarPaises".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarPais Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarPais.arrayPaises.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.PaisType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarPais.arrayPaises(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                ' Production country count, guarded on the whole Real response as
                                ' in the other lookup lists.
                                If xraRealRespuestaConsultarPais Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarPais.arrayPaises.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.PaisType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarPais.arrayPaises(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try

                End If
            ' Emission points follow the lookup-list pattern, with arrayPuntosEmision elements
            ' read through CodigoDescripcionType.
            Case "rcConsultarPuntoEmision".ToUpper, "raConsultarPuntoEmision".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarPuntoEmision Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarPuntoEmision.arrayPuntosEmision.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarPuntoEmision.arrayPuntosEmision(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                ' Production count of emission points; a Nothing response gives
                                ' "0".
                                If xraRealRespuestaConsultarPuntoEmision Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarPuntoEmision.arrayPuntosEmision.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarPuntoEmision.arrayPuntosEmision(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Voucher types, from arrayTiposComprobante, follow the same lookup-list pattern:
            ' ITEMCANTIDAD, or a property of element nIndice.
            Case "rcConsultarTipoComprobante".ToUpper, "raConsultarTipoComprobante".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarTipoComprobante Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarTipoComprobante.arrayTiposComprobante.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarTipoComprobante.arrayTiposComprobante(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRealRespuestaConsultarTipoComprobante Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarTipoComprobante.arrayTiposComprobante.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarTipoComprobante.arrayTiposComprobante(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If
            ' Contingency types are read from arrayCodigoDescripcion. The first segment is
            ' ITEMCANTIDAD or a CodigoDescripcionType property of element nIndice.
            Case "rcConsultarTipoContingencia".ToUpper, "raConsultarTipoContingencia".ToUpper

                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarTipoContingencia Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarTipoContingencia.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarTipoContingencia.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRealRespuestaConsultarTipoContingencia Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarTipoContingencia.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarTipoContingencia.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If
            ' Singular and plural embalaje aliases, with ra and rc prefixes, all read
            ' xrarespuestaconsultarTiposEmbalaje or its Real twin.
            Case "raConsultarTipoEmbalaje".ToUpper, "rcConsultarTipoEmbalaje".ToUpper, "raConsultarTiposEmbalaje".ToUpper, "rcConsultarTiposEmbalaje".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrarespuestaconsultarTiposEmbalaje Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrarespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrarespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRealrespuestaconsultarTiposEmbalaje Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealrespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealrespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If
            ' The unidades de medida aliases read the same unidades venta field as the venta
            ' aliases, so both names return data from whatever that one field holds.
            Case "raconsultarUnidadesVenta".ToUpper, "rcconsultarUnidadesVenta".ToUpper, "raconsultarUnidadesMedida".ToUpper, "rcconsultarUnidadesmedida".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrarespuestaconsultarUnidadesVenta Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrarespuestaconsultarUnidadesVenta.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrarespuestaconsultarUnidadesVenta.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRealrespuestaconsultarUnidadesVenta Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealrespuestaconsultarUnidadesVenta.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealrespuestaconsultarUnidadesVenta.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If


            ' Both the ra and rh aliases read the ra fields and the raAFIP types, so the prefix in
            ' the name does not change the source.
            Case "raConsultarTiposTitular".ToUpper, "rhConsultarTiposTitular".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarTipoTitular Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarTipoTitular.arrayCodigoDescripcion.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarTipoTitular.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRealRespuestaConsultarTipoTitular Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarTipoTitular.arrayCodigoDescripcion.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarTipoTitular.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If


            ' Customs offices follow the lookup-list pattern on arrayCodigoDescripcion with
            ' CodigoDescripcionType.
            Case "raConsultarAduana".ToUpper, "rcConsultarAduana".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarAduana Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarAduana.arrayCodigoDescripcion.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarAduana.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRealRespuestaConsultarAduana Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarAduana.arrayCodigoDescripcion.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarAduana.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try

                End If
            ' Only the rc alias is accepted. It reads the rh fields, and elements of
            ' arrayGruposCarne are resolved through CodigoDescripcionStringType instead of
            ' CodigoDescripcionType.
            Case "rcConsultarGrupoCarne".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarGrupoCarne Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrhRespuestaConsultarGrupoCarne.arrayGruposCarne.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaConsultarGrupoCarne.arrayGruposCarne(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarGrupoCarne Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrhRealRespuestaConsultarGrupoCarne.arrayGruposCarne.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaConsultarGrupoCarne.arrayGruposCarne(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try

                End If


            ' Only the rc alias is accepted. Elements of arrayTiposCarne are resolved through the
            ' rh CodigoDescripcionStringType.
            Case "rcConsultarTipoCarne".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoCarne Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrhRespuestaConsultarTipoCarne.arrayTiposCarne.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaConsultarTipoCarne.arrayTiposCarne(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoCarne Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrhRealRespuestaConsultarTipoCarne.arrayTiposCarne.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaConsultarTipoCarne.arrayTiposCarne(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If
            ' Five aliases, including the categoría spellings, all read
            ' xrhRespuestaConsultarTipoEstado or its Real twin. Elements are resolved through
            ' CodigoDescripcionStringType.
            Case "rcConsultarTipoEstado".ToUpper, "rcConsultarTiposEstado".ToUpper, "rcconsultarcategoriatipoestado".ToUpper, "rcconsultarcategoriatiposestado".ToUpper, "rhConsultarTipoEstado".ToUpper
                '  si hay que devolver algun dato de la respuesta
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoEstado Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrhRespuestaConsultarTipoEstado.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRespuestaConsultarTipoEstado.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoEstado Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xrhRealRespuestaConsultarTipoEstado.arrayCodigoDescripcion.Length.ToString
                                End If

                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xrhRealRespuestaConsultarTipoEstado.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                End If

            ' Four aliases, including an rh one, all read the ra fields, with elements resolved
            ' through raAFIP or raAFIPTest CodigoDescripcionStringType.
            Case "rcConsultarTipoMercaderia".ToUpper, "raConsultarTipoMercaderia".ToUpper, "raConsultarTiposMercaderia".ToUpper, "rhConsultarTiposMercaderia".ToUpper
                '  si hay que devolver algun dato de la respuesta
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If xraRespuestaConsultarTipoMercaderia Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIPTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try
                Else
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                ' Production count of goods types; a Nothing Real response gives
                                ' "0", and any other failure falls to the Catch below.
                                If xraRealRespuestaConsultarTipoMercaderia Is Nothing Then
                                    cRes = "0"
                                Else
                                    cRes = xraRealRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion.Length.ToString
                                End If


                            Case Else
                                Dim propertyInfo As System.Reflection.PropertyInfo = GetType(raAFIP.CodigoDescripcionStringType).GetProperty(cPropiedad1, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                                rr = propertyInfo.GetValue(xraRealRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion(nIndice), Nothing)
                                cRes = rr.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOk = False
                    End Try

                End If





        End Select

        ' Reached by every branch except the two error-field shortcuts. An unknown cMetodo never
        ' enters a Try, so it returns "" and leaves the error fields untouched.
        Return cRes

    End Function

End Class
