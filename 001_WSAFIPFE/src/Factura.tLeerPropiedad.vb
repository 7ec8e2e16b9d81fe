Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.ServiceModel.Security
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.DateTime
Imports System.Xml.Serialization
Imports System.Web
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports QRCoder
Imports System.Drawing.Image
Imports System.Reflection

Partial Public Class Factura

    ''' <summary>
    ''' Reads one value from the last stored reply of the web method named in cMetodo and returns it
    ''' as text. cTexto is a dotted path, and nIndice selects the array element where the path names
    ''' an array. Method and path are matched without regard to case. For the comprobante methods
    ''' the path has two segments, such as "ITEMS.ITEMCANTIDAD" or "ITEMS.&lt;property&gt;". For the
    ''' code-table methods it has one, either "ITEMCANTIDAD" or the property name. Modo decides
    ''' whether the Test or the production reply is read. On any failure the result is "", and the
    ''' error is left in iUltimoNumeroError and strUltimoMensajeError.
    ''' </summary>
    Public Function tLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim bResultado As Boolean
        ' The four segment variables are each assigned by the splits below before any Select reads
        ' them, so every branch sees a defined string, which is empty when the path had fewer
        ' segments.
        Dim cPropiedad, cPropiedad1, cPropiedad2, cPropiedad3, cPropiedad4, cResultado As String

        ' Trimming and upper-casing here is what lets every case label below compare against its
        ' ToUpper form regardless of how the caller cased the path.
        cTexto = cTexto.Trim.ToUpper
        ' cResultado is set before the path is split. Every exit therefore returns a String rather
        ' than Nothing, including the one where the Select on the method name finds no match.
        cResultado = ""

        ' cMetodo is upper-cased but not trimmed, so a method name with surrounding spaces matches
        ' no case. A Nothing cMetodo or cTexto throws on Trim or ToUpper here, outside every Try,
        ' and the exception reaches the caller instead of being recorded as 199.
        cMetodo = cMetodo.ToUpper
        ' bResultado starts True. Each catch block below sets it to False, and it is the only
        ' local that records whether the selected read failed.
        bResultado = True

        ' nPosicion holds the index of the first dot in whatever is left of cTexto, or -1 when no
        ' dot remains. All four splits reuse the same variable.
        Dim nPosicion As Integer

        ' The path is split on dots into at most four segments. For example, "ITEMS.CODIGO" gives
        ' cPropiedad1 = "ITEMS", cPropiedad2 = "CODIGO", and cPropiedad3 = cPropiedad4 = "". A
        ' path with no dot puts the whole text in cPropiedad1 and leaves the rest empty.
        nPosicion = cTexto.IndexOf(".")
        ' The test is >= 0 rather than > 0, so a leading dot still counts as a separator. For
        ' ".CODIGO" the index is 0, cPropiedad1 becomes "" and the remainder is "CODIGO". An empty
        ' first segment then reaches a property lookup by empty name, which finds nothing, and the
        ' read ends as 199.
        If nPosicion >= 0 Then
            ' Substring(0, nPosicion) takes the characters before the dot and leaves out the dot
            ' itself. For "ITEMS.CODIGO" the dot is at index 5, so this yields the five characters
            ' "ITEMS".
            cPropiedad1 = cTexto.Substring(0, nPosicion)
            ' The remainder starts one past the dot. When the dot is the last character, as in
            ' "ITEMS.", nPosicion + 1 equals the length and Substring returns "" instead of
            ' throwing, so the next segment comes out empty.
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            ' With no dot, the whole remaining text is one segment. Clearing cTexto makes each
            ' later split also find no dot and assign "".
            cPropiedad1 = cTexto
            cTexto = ""
        End If

        ' This applies the same step to the remainder. For "ITEMS.CODIGO" the remainder is
        ' "CODIGO" with no dot, so cPropiedad2 becomes "CODIGO" and cTexto becomes "".
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            ' Consecutive dots produce empty segments rather than being merged. "A..B" gives
            ' cPropiedad1 = "A" and a remainder of ".B". The index here is then 0, so cPropiedad2
            ' = "" and "B" moves on to become cPropiedad3. A doubled dot therefore leaves an empty
            ' property name in the second position.
            cPropiedad2 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If

        ' The third segment never picks a value in any branch below. It is kept only so it can
        ' appear in the error message.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cPropiedad3 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            ' For any path with fewer than three segments, cTexto is already "" here, so this
            ' assigns "" and clears it again.
            cPropiedad3 = cTexto
            cTexto = ""
        End If

        ' After the fourth split, anything left in cTexto is dropped. For example, "A.B.C.D.E"
        ' yields cPropiedad4 = "D", and "E" is ignored.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cPropiedad4 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            ' When the remaining text has no further dot, it becomes the last kept segment whole,
            ' so "A.B.C.D" gives cPropiedad4 = "D".
            cPropiedad4 = cTexto
            cTexto = ""
        End If

        ' A method name that matches no case falls through with cResultado still "" and no error
        ' recorded. An empty string is therefore not proof of success. The caller receives only
        ' cResultado; bResultado stays local to this method.
        Select Case cMetodo

            ' Both method names read the same reply fields, xtrespuestacomprobante in Test and
            ' xtRealrespuestacomprobante in production. Whichever of the two filled them last is
            ' what gets read.
            Case "tconsultarComprobante".ToUpper, "tautorizarcomprobante".ToUpper
                ' Modo alone chooses between the Test reply and types and the production ones.
                ' Nothing else in this method distinguishes the two environments.
                If Modo = modoFiscal.Test Then
                    ' The whole Test read for the two comprobante methods sits in one Try. A
                    ' missing reply, a wrong name, an out-of-range index and a Nothing value all
                    ' end in the same catch, and only ex.Message tells them apart.
                    Try

                        ' For the two comprobante methods, the first segment names an array or
                        ' sub-object of the reply, and the second names the property to read from
                        ' it. An empty path reaches Case Else with "", which no property matches,
                        ' so it ends as error 199.
                        Select Case cPropiedad1

                            ' Both the array name and its short form are accepted. ITEMCANTIDAD
                            ' returns the element count; any other second segment is a property
                            ' read from element nIndice.
                            Case "arrayObservaciones".ToUpper, "Observaciones".ToUpper
                                ' Only the second segment is inspected here. A path such as
                                ' "OBSERVACIONES.CODIGO.X" is split into three segments, but the
                                ' third has no effect on what is read.
                                Select Case cPropiedad2
                                    ' The count label is tested before any property lookup, so the
                                    ' name ITEMCANTIDAD never reaches GetProperty on the element
                                    ' type.
                                    Case "itemcantidad".ToUpper
                                        ' Only the array being Nothing is handled here, and it
                                        ' reads as a count of "0". If xtrespuestacomprobante
                                        ' itself is Nothing, for example before any call has
                                        ' stored a reply, the member access throws and the read
                                        ' ends as error 199.
                                        If xtrespuestacomprobante.arrayObservaciones Is Nothing Then
                                            ' The count is returned as the text "0", not as "", so
                                            ' a caller can parse it as a number whether or not the
                                            ' array exists.
                                            cResultado = "0"
                                        Else
                                            ' The integer Length is converted implicitly to text,
                                            ' so 3 items return "3".
                                            cResultado = xtrespuestacomprobante.arrayObservaciones.Length
                                        End If
                                    Case Else
                                        ' The variable is declared As Object because the property
                                        ' type is known only at run time. Value types arrive
                                        ' boxed, and ToString is called on the box.
                                        Dim cValorLeido As Object

                                        ' GetProperty must keep IgnoreCase because the path was
                                        ' upper-cased above, so a segment like "CODIGO" only finds
                                        ' a property declared in mixed case through a
                                        ' case-insensitive match. The flags are added rather than
                                        ' Or-ed; they are distinct bits, so Instance (4) + Public
                                        ' (16) + IgnoreCase (1) gives 21, the same as Or. An
                                        ' unknown name makes GetProperty return Nothing, and the
                                        ' GetValue call on the next line then throws, which ends
                                        ' in the catch with error 199.
                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' nIndice is zero-based. With 3 observations, the valid
                                        ' indexes are 0 to 2. An index of 3 or a negative index
                                        ' throws and is recorded as 199, so callers should first
                                        ' read ITEMCANTIDAD and loop from 0 to that count minus 1.
                                        cValorLeido = oPropiedad.GetValue(xtrespuestacomprobante.arrayObservaciones(nIndice), Nothing)

                                        ' A property whose value is Nothing throws here and lands
                                        ' in the catch with error 199, so an absent optional field
                                        ' reads as an error, not as "". ToString without a
                                        ' provider formats numbers and dates with the current
                                        ' culture, so a decimal such as 1234.5 can come back as
                                        ' "1234,5" depending on the host's regional settings.
                                        cResultado = cValorLeido.ToString
                                End Select

                            ' comprobanteResponse is a single object, so only the second segment
                            ' is used and nIndice is ignored. The inner Select has only Case Else,
                            ' so any property name on that type can be read.
                            Case "comprobanteResponse".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' Here the first segment only chooses the branch, and the
                                        ' second names the property. A path of just
                                        ' "COMPROBANTERESPONSE" leaves cPropiedad2 empty,
                                        ' GetProperty finds nothing, and the read records 199.
                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.ComprobanteResponseType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' comprobanteResponse is the GetValue target. If the
                                        ' stored reply has no such sub-object, the target is
                                        ' Nothing, and reflection throws when reading an instance
                                        ' property, which is recorded as 199.
                                        cValorLeido = oPropiedad.GetValue(xtrespuestacomprobante.comprobanteResponse, Nothing)

                                        ' If the property is an enum, ToString gives the member
                                        ' name rather than its number. A Boolean gives "True" or
                                        ' "False".
                                        cResultado = cValorLeido.ToString
                                End Select

                            ' Any other first segment is read as a property of the whole reply,
                            ' and cPropiedad2 and nIndice are ignored. A property holding an array
                            ' yields the array's type name, not its contents; arrays must be read
                            ' through their own branch with ITEMCANTIDAD and an index.
                            Case Else
                                Dim cValorLeido As Object

                                ' For a top-level read, the property name is the first segment. A
                                ' first segment of "COMPROBANTERESPONSE" never gets here because
                                ' the branch above takes it. If two properties of this type differ
                                ' only in case, IgnoreCase makes GetProperty throw an
                                ' ambiguous-match exception, which also ends as 199.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.AutorizarComprobanteReturnType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                ' The target is the reply object itself. With no stored reply it
                                ' is Nothing, GetValue throws, and cResultado stays "".
                                cValorLeido = oPropiedad.GetValue(xtrespuestacomprobante, Nothing)

                                ' A property declared with index parameters cannot be read this
                                ' way. GetValue receives Nothing for its index arguments and
                                ' throws, so the read records 199.
                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        ' Every failure in this method records error 199. These fields are only
                        ' written on failure and are never cleared on success, so a caller must
                        ' clear or compare them itself. On failure the method returns "", because
                        ' cResultado is assigned only as the last step of each branch.
                        Me.iUltimoNumeroError = 199
                        ' The parts are joined without separators. For example, a failing
                        ' "ITEMS.CODIGO" read at index 2 produces the message text followed by "
                        ' error propiedadITEMSCODIGO2". The third and fourth path segments appear
                        ' only here; they never select a value.
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        ' The catch does nothing beyond these three assignments. It does not
                        ' rethrow, and execution continues to the Return after the outer Select.
                        bResultado = False
                    End Try
                Else
                    ' The production branch mirrors the Test branch line for line, but it uses the
                    ' turismo types and the xtReal fields. A type from one namespace must only be
                    ' paired with the reply field of the same mode; otherwise GetValue throws and
                    ' the read records 199. Any change made to one branch has to be repeated in
                    ' the other.
                    Try
                        ' The first-segment dispatch is identical to the Test branch, so the same
                        ' path string selects the same branch here. Only the reply field and the
                        ' turismo namespace differ.
                        Select Case cPropiedad1

                            ' This is the production array branch for observaciones. Its count
                            ' rule and its zero-based indexed-property rule are the same as in
                            ' Test.
                            Case "arrayObservaciones".ToUpper, "Observaciones".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        ' Only the array being Nothing gives "0". If
                                        ' xtRealrespuestacomprobante is itself Nothing, this
                                        ' member access throws and the read records 199.
                                        If xtRealrespuestacomprobante.arrayObservaciones Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealrespuestacomprobante.arrayObservaciones.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.CodigoDescripcionType pairs with the production
                                        ' reply. An unknown second segment leaves oPropiedad as
                                        ' Nothing, and the next line throws.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' nIndice is zero-based here as in Test. With 4
                                        ' observations, indexes 0 to 3 are valid, and 4 or -1
                                        ' throws and ends as 199.
                                        cValorLeido = oPropiedad.GetValue(xtRealrespuestacomprobante.arrayObservaciones(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select

                            Case "comprobanteResponse".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' The production ComprobanteResponseType is looked up by
                                        ' the second segment. The first segment only selected this
                                        ' branch.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.ComprobanteResponseType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' A production reply without comprobanteResponse gives a
                                        ' Nothing target, so the read fails as 199 rather than
                                        ' returning "".
                                        cValorLeido = oPropiedad.GetValue(xtRealrespuestacomprobante.comprobanteResponse, Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select

                            Case Else
                                Dim cValorLeido As Object

                                ' Any other first segment is read as a property of the production
                                ' reply as a whole. cPropiedad2 and nIndice play no part.
                                Dim oPropiedad As PropertyInfo = GetType(turismo.AutorizarComprobanteReturnType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(xtRealrespuestacomprobante, Nothing)

                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        ' Production failures record the same code, 199, as Test failures. The
                        ' error number alone does not show which mode was read; the value of Modo
                        ' at the time of the call does.
                        Me.iUltimoNumeroError = 199
                        ' The message keeps the Test layout: the exception text, " error
                        ' propiedad", the four segments run together, and then nIndice as decimal
                        ' digits.
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' In this reply the arrays hang off the comprobante sub-object rather than off the
            ' reply itself. Each array branch follows the same ITEMCANTIDAD-or-property pattern.
            Case "tconsultarComprobanteTipoPVentaNro".ToUpper
                ' Any Modo value other than modoFiscal.Test takes the Else branch, so every
                ' non-Test setting reads the xtReal production fields.
                If Modo = modoFiscal.Test Then
                    ' The seven named first-segment branches below and the fallback all share this
                    ' single Try and its catch.
                    Try

                        ' The first segment names one of six arrays of the consulted comprobante,
                        ' the comprobante itself, or a top-level reply property. For example,
                        ' "SUBTOTALESIVA.ITEMCANTIDAD" returns the length of
                        ' comprobante.arraySubtotalesIVA.
                        Select Case cPropiedad1

                            ' Both ARRAYITEMS and ITEMS select the item array. The same two-name
                            ' rule applies to every array branch below.
                            Case "arrayitems".ToUpper, "items".ToUpper
                                ' As in every array branch, the second segment decides between a
                                ' count and a property of one element.
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        ' Only the array being Nothing reads as "0". If the reply
                                        ' or its comprobante is Nothing, the member access throws
                                        ' and the read records 199.
                                        If xtRespuestaConsultarComprobante.comprobante.arrayItems Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            ' Length is the element count. With arrayItems holding
                                            ' 5 items, this returns "5", and indexes 0 to 4 are
                                            ' readable.
                                            cResultado = xtRespuestaConsultarComprobante.comprobante.arrayItems.Length
                                        End If
                                    ' Any second segment other than ITEMCANTIDAD goes to the
                                    ' property read. This includes the empty one from a path of
                                    ' just "ITEMS", where the empty name matches nothing and the
                                    ' read ends as 199.
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' The element type here is ItemType, not the
                                        ' CodigoDescripcionType of the observaciones array. Each
                                        ' array branch names the type of its own elements.
                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.ItemType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' When arrayItems is Nothing, the indexing throws. A
                                        ' property read on an absent list therefore records 199
                                        ' even though ITEMCANTIDAD returned "0" for the same list.
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante.arrayItems(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            ' This branch reads comprobante.arrayComprobantesAsociados with the
                            ' same count-or-property rule, and its elements are
                            ' ComprobanteAsociadoType.
                            Case "arrayComprobantesAsociados".ToUpper, "ComprobantesAsociados".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRespuestaConsultarComprobante.comprobante.arrayComprobantesAsociados Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRespuestaConsultarComprobante.comprobante.arrayComprobantesAsociados.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' ComprobanteAsociadoType is the element type this lookup
                                        ' needs. Using a different array's type here would make
                                        ' GetValue throw on the element.
                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.ComprobanteAsociadoType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante.arrayComprobantesAsociados(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            ' Elements here are TipoDatoAdicionalType. This is the additional-data
                            ' array of one comprobante, separate from the code table returned by
                            ' tConsultarTiposDatosAdicionales, whose elements are
                            ' CodigoDescripcionStringType.
                            Case "arrayDatosAdicionales".ToUpper, "DatosAdicionales".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRespuestaConsultarComprobante.comprobante.arrayDatosAdicionales Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRespuestaConsultarComprobante.comprobante.arrayDatosAdicionales.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.TipoDatoAdicionalType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante.arrayDatosAdicionales(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            ' This is the comprobante's own payment array, and each element is
                            ' read as FormaPagoType.
                            Case "arrayFormasPago".ToUpper, "FormasPago".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRespuestaConsultarComprobante.comprobante.arrayFormasPago Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRespuestaConsultarComprobante.comprobante.arrayFormasPago.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.FormaPagoType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante.arrayFormasPago(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            ' Elements of comprobante.arrayOtrosTributos are read as
                            ' OtroTributoType. With 2 entries, ITEMCANTIDAD gives "2" and the
                            ' valid indexes are 0 and 1.
                            Case "arrayOtrosTributos".ToUpper, "OtrosTributos".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRespuestaConsultarComprobante.comprobante.arrayOtrosTributos Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRespuestaConsultarComprobante.comprobante.arrayOtrosTributos.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.OtroTributoType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante.arrayOtrosTributos(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            ' Elements are SubtotalIVAType, one per entry of arraySubtotalesIVA.
                            ' An index equal to the count is already out of range.
                            Case "arraySubtotalesIVA".ToUpper, "SubtotalesIVA".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRespuestaConsultarComprobante.comprobante.arraySubtotalesIVA Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRespuestaConsultarComprobante.comprobante.arraySubtotalesIVA.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.SubtotalIVAType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante.arraySubtotalesIVA(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            ' comprobante is read as a single object. The second segment names the
                            ' property, and nIndice is ignored.
                            Case "comprobante".ToUpper
                                ' The inner Select has only Case Else, so ITEMCANTIDAD is not
                                ' special here. "COMPROBANTE.ITEMCANTIDAD" is looked up as a
                                ' property name like any other.
                                Select Case cPropiedad2
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' The array properties of ComprobanteType can be reached
                                        ' by name. "COMPROBANTE.ARRAYITEMS" finds arrayItems and
                                        ' returns the array's type name, so element values are
                                        ' only available through the array branches above.
                                        Dim oPropiedad As PropertyInfo = GetType(turismoTest.ComprobanteType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' If the stored reply has no comprobante, the GetValue
                                        ' target is Nothing and the read records 199.
                                        cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante.comprobante, Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select

                            ' A first segment that matches none of the array names or comprobante
                            ' is read as a top-level property of the reply.
                            Case Else
                                Dim cValorLeido As Object

                                ' The top-level property name is the first segment. "COMPROBANTE"
                                ' never gets here, so this branch covers the other properties of
                                ' ConsultarComprobanteReturnType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.ConsultarComprobanteReturnType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                ' The target is xtRespuestaConsultarComprobante itself. With no
                                ' stored reply it is Nothing and GetValue throws.
                                cValorLeido = oPropiedad.GetValue(xtRespuestaConsultarComprobante, Nothing)

                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        ' The error code is the same 199 used throughout, so a failed count and a
                        ' failed property read cannot be told apart by number.
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' Production counterpart of the branch above. It reads
                    ' xtRealRespuestaConsultarComprobante with the turismo types, and the array
                    ' names and rules are identical.
                    Try
                        ' This is the same dispatch as the Test branch. The production reply is
                        ' xtRealRespuestaConsultarComprobante, and every type comes from turismo.
                        Select Case cPropiedad1

                            Case "arrayitems".ToUpper, "items".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        ' A missing production reply or comprobante throws on this
                                        ' member access, and the catch turns that into 199 with a
                                        ' result of "". Only a Nothing array gives "0".
                                        If xtRealRespuestaConsultarComprobante.comprobante.arrayItems Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealRespuestaConsultarComprobante.comprobante.arrayItems.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.ItemType is used for production items, paired
                                        ' with xtRealRespuestaConsultarComprobante.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.ItemType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        ' The item at the zero-based nIndice is the target. A
                                        ' negative index throws just as an index past the end
                                        ' does.
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante.arrayItems(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            Case "arrayComprobantesAsociados".ToUpper, "ComprobantesAsociados".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRealRespuestaConsultarComprobante.comprobante.arrayComprobantesAsociados Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealRespuestaConsultarComprobante.comprobante.arrayComprobantesAsociados.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.ComprobanteAsociadoType is used for the
                                        ' production associated comprobantes.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.ComprobanteAsociadoType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante.arrayComprobantesAsociados(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            Case "arrayDatosAdicionales".ToUpper, "DatosAdicionales".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRealRespuestaConsultarComprobante.comprobante.arrayDatosAdicionales Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealRespuestaConsultarComprobante.comprobante.arrayDatosAdicionales.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.TipoDatoAdicionalType is used for the production
                                        ' additional-data entries of the comprobante.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.TipoDatoAdicionalType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante.arrayDatosAdicionales(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            Case "arrayFormasPago".ToUpper, "FormasPago".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRealRespuestaConsultarComprobante.comprobante.arrayFormasPago Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealRespuestaConsultarComprobante.comprobante.arrayFormasPago.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.FormaPagoType is used for the comprobante's
                                        ' production payment entries.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.FormaPagoType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante.arrayFormasPago(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            Case "arrayOtrosTributos".ToUpper, "OtrosTributos".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRealRespuestaConsultarComprobante.comprobante.arrayOtrosTributos Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealRespuestaConsultarComprobante.comprobante.arrayOtrosTributos.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.OtroTributoType is used for the production
                                        ' other-tax entries.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.OtroTributoType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante.arrayOtrosTributos(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            Case "arraySubtotalesIVA".ToUpper, "SubtotalesIVA".ToUpper
                                Select Case cPropiedad2
                                    Case "itemcantidad".ToUpper
                                        If xtRealRespuestaConsultarComprobante.comprobante.arraySubtotalesIVA Is Nothing Then
                                            cResultado = "0"
                                        Else
                                            cResultado = xtRealRespuestaConsultarComprobante.comprobante.arraySubtotalesIVA.Length
                                        End If
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.SubtotalIVAType is used for the production IVA
                                        ' subtotals.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.SubtotalIVAType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante.arraySubtotalesIVA(nIndice), Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select
                            Case "comprobante".ToUpper
                                Select Case cPropiedad2
                                    Case Else
                                        Dim cValorLeido As Object

                                        ' turismo.ComprobanteType is used for single-object reads
                                        ' of the production comprobante. ITEMCANTIDAD is not
                                        ' special here either.
                                        Dim oPropiedad As PropertyInfo = GetType(turismo.ComprobanteType).GetProperty(cPropiedad2, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                        cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante.comprobante, Nothing)

                                        cResultado = cValorLeido.ToString
                                End Select

                            Case Else
                                Dim cValorLeido As Object

                                ' The top-level production read uses the first segment as the
                                ' property name of turismo.ConsultarComprobanteReturnType.
                                Dim oPropiedad As PropertyInfo = GetType(turismo.ConsultarComprobanteReturnType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(xtRealRespuestaConsultarComprobante, Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        ' A failure in the production consultation is recorded the same way as in
                        ' Test: the code is 199, and the message ends with the segments and
                        ' nIndice.
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Code-table methods take a one-segment path. ITEMCANTIDAD gives the count, and any
            ' other name is read as a property of element nIndice. The second to fourth segments
            ' are ignored, except in the error text.
            Case "tConsultarTiposDatosAdicionales".ToUpper
                ' Here a missing reply is tolerated only for the count. A property read still
                ' needs both the reply and its array to exist.
                If Modo = modoFiscal.Test Then
                    Try
                        ' Only the first segment is used, holding either ITEMCANTIDAD or an
                        ' element property name. For example, "ITEMCANTIDAD" on a table of 12
                        ' entries returns "12".
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                ' A missing reply object or a missing array gives "0". The same
                                ' holds for every code-table method below.
                                If Me.xtRespuestaConsultarTiposDatosAdicionales Is Nothing OrElse Me.xtRespuestaConsultarTiposDatosAdicionales.arrayTiposDatosAdicionales Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarTiposDatosAdicionales.arrayTiposDatosAdicionales.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The type passed to GetType must match the element type held in
                                ' the array. Some tables use CodigoDescripcionStringType and
                                ' others CodigoDescripcionType. A mismatch makes GetValue throw
                                ' and records 199.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                ' Reading element nIndice needs both the reply and its array. If
                                ' either is missing, the member access or the indexing throws and
                                ' records 199, while ITEMCANTIDAD above still answered "0".
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarTiposDatosAdicionales.arrayTiposDatosAdicionales(nIndice), Nothing)

                                ' The value is formatted by ToString. A Nothing value throws here
                                ' and is recorded as 199 rather than returned as "".
                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' Production counterpart. It reads
                    ' xtRealRespuestaConsultarTiposDatosAdicionales with
                    ' turismo.CodigoDescripcionStringType.
                    Try
                        ' This is the production reading of the additional-data code table. The
                        ' rules are the same as in the Test branch above.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarTiposDatosAdicionales Is Nothing OrElse Me.xtRealRespuestaConsultarTiposDatosAdicionales.arrayTiposDatosAdicionales Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarTiposDatosAdicionales.arrayTiposDatosAdicionales.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The production element type,
                                ' turismo.CodigoDescripcionStringType, pairs with
                                ' xtRealRespuestaConsultarTiposDatosAdicionales.
                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarTiposDatosAdicionales.arrayTiposDatosAdicionales(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionType, not the String variant. The reply
            ' fields carry the name xtRespuestaConsultarConsultarTiposTarjeta in both modes.
            Case "tConsultarTiposTarjeta".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' A typical caller reads ITEMCANTIDAD once, then reads a property name for
                        ' each index from 0 to the count minus 1. nIndice is ignored for the count
                        ' itself.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarConsultarTiposTarjeta Is Nothing OrElse Me.xtRespuestaConsultarConsultarTiposTarjeta.arrayTiposTarjeta Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarConsultarTiposTarjeta.arrayTiposTarjeta.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The elements are read as CodigoDescripcionType, and the Test
                                ' branch takes it from turismoTest. Each mode must use the type
                                ' from its own namespace.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                ' With 6 card types, indexes 0 to 5 are valid. Index 6 throws and
                                ' records 199.
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarConsultarTiposTarjeta.arrayTiposTarjeta(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production card-type table. It is read from
                    ' xtRealRespuestaConsultarConsultarTiposTarjeta with
                    ' turismo.CodigoDescripcionType.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarConsultarTiposTarjeta Is Nothing OrElse Me.xtRealRespuestaConsultarConsultarTiposTarjeta.arrayTiposTarjeta Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarConsultarTiposTarjeta.arrayTiposTarjeta.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarConsultarTiposTarjeta.arrayTiposTarjeta(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType. Because the label is
            ' upper-cased, the caller's spelling of the method name only has to match letter for
            ' letter, not in case.
            Case "tConsultarTipostributos".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' Only the first segment matters here. "CODIGO.X" reads the same property
                        ' as "CODIGO", and the ".X" appears only in an error message.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarConsultarTiposTributo Is Nothing OrElse Me.xtRespuestaConsultarConsultarTiposTributo.arrayTiposTributo Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarConsultarTiposTributo.arrayTiposTributo.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The tax-type elements are read as CodigoDescripcionStringType
                                ' from arrayTiposTributo.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarConsultarTiposTributo.arrayTiposTributo(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production tax-type table. It reads
                    ' xtRealRespuestaConsultarConsultarTiposTributo with the turismo types.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarConsultarTiposTributo Is Nothing OrElse Me.xtRealRespuestaConsultarConsultarTiposTributo.arrayTiposTributo Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarConsultarTiposTributo.arrayTiposTributo.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarConsultarTiposTributo.arrayTiposTributo(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType, from arrayTiposIVA.
            Case "tConsultarTiposIVA".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The count and the element reads follow the common code-table rule. For
                        ' example, a table of 8 IVA types returns "8" for ITEMCANTIDAD, with valid
                        ' indexes 0 to 7.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarTiposIVA Is Nothing OrElse Me.xtRespuestaConsultarTiposIVA.arrayTiposIVA Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarTiposIVA.arrayTiposIVA.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The IVA-type elements are CodigoDescripcionStringType, in the
                                ' turismoTest namespace for the Test reply.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarTiposIVA.arrayTiposIVA(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select

                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production IVA-type table, xtRealRespuestaConsultarTiposIVA.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarTiposIVA Is Nothing OrElse Me.xtRealRespuestaConsultarTiposIVA.arrayTiposIVA Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarTiposIVA.arrayTiposIVA.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarTiposIVA.arrayTiposIVA(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionType, from arrayTiposItem.
            Case "tConsultarTiposItem".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' An empty path leaves cPropiedad1 as "". It is not ITEMCANTIDAD, so it
                        ' reaches the property lookup, finds nothing, and records 199.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarTiposItem Is Nothing OrElse Me.xtRespuestaConsultarTiposItem.arrayTiposItem Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarTiposItem.arrayTiposItem.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The item-type elements are CodigoDescripcionType, not the String
                                ' variant used by the IVA tables.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarTiposItem.arrayTiposItem(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production item-type table, xtRealRespuestaConsultarTiposItem.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarTiposItem Is Nothing OrElse Me.xtRealRespuestaConsultarTiposItem.arrayTiposItem Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarTiposItem.arrayTiposItem.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarTiposItem.arrayTiposItem(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionType, from arrayCodigosItem.
            Case "tconsultarCodigosItemTurismo".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The path is upper-cased before this Select, so "itemCantidad" from the
                        ' caller still matches the count label here.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarCodigosItemTurismo Is Nothing OrElse Me.xtRespuestaConsultarCodigosItemTurismo.arrayCodigosItem Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarCodigosItemTurismo.arrayCodigosItem.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The codes in arrayCodigosItem are read as CodigoDescripcionType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarCodigosItemTurismo.arrayCodigosItem(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production item-code table,
                    ' xtRealRespuestaConsultarCodigosItemTurismo.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarCodigosItemTurismo Is Nothing OrElse Me.xtRealRespuestaConsultarCodigosItemTurismo.arrayCodigosItem Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarCodigosItemTurismo.arrayCodigosItem.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarCodigosItemTurismo.arrayCodigosItem(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' The elements are read as CodigoDescripcionType, from arrayTiposDocumento.
            Case "tConsultarTiposDocumento".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The document-type table follows the same count-or-property rule on its
                        ' first segment alone.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarTiposDocumento Is Nothing OrElse Me.xtRespuestaConsultarTiposDocumento.arrayTiposDocumento Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarTiposDocumento.arrayTiposDocumento.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The document-type elements are CodigoDescripcionType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarTiposDocumento.arrayTiposDocumento(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production document-type table,
                    ' xtRealRespuestaConsultarTiposDocumento.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarTiposDocumento Is Nothing OrElse Me.xtRealRespuestaConsultarTiposDocumento.arrayTiposDocumento Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarTiposDocumento.arrayTiposDocumento.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarTiposDocumento.arrayTiposDocumento(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType, from arrayCondicionesIVA.
            Case "tConsultarCondicionesIVA".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The IVA-condition table uses the first segment only. nIndice matters
                        ' only for element reads.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarCondicionesIVA Is Nothing OrElse Me.xtRespuestaConsultarCondicionesIVA.arrayCondicionesIVA Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarCondicionesIVA.arrayCondicionesIVA.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The IVA-condition elements are CodigoDescripcionStringType, like
                                ' the IVA types and unlike the document types.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarCondicionesIVA.arrayCondicionesIVA(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production IVA-condition table,
                    ' xtRealRespuestaConsultarCondicionesIVA.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarCondicionesIVA Is Nothing OrElse Me.xtRealRespuestaConsultarCondicionesIVA.arrayCondicionesIVA Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarCondicionesIVA.arrayCondicionesIVA.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarCondicionesIVA.arrayCondicionesIVA(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' This is the code table of payment forms, read as CodigoDescripcionType. It is
            ' distinct from the FORMASPAGO array inside a consulted comprobante, which is reached
            ' through tconsultarComprobanteTipoPVentaNro and uses FormaPagoType.
            Case "tConsultarFormasPago".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The payment-form code table is read from the reply's arrayFormasPago. It
                        ' is reached only through the method name tConsultarFormasPago.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarFormasPago Is Nothing OrElse Me.xtRespuestaConsultarFormasPago.arrayFormasPago Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarFormasPago.arrayFormasPago.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The payment-form codes are CodigoDescripcionType here, while the
                                ' comprobante's own payment entries use FormaPagoType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarFormasPago.arrayFormasPago(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production payment-form table,
                    ' xtRealRespuestaConsultarFormasPago.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarFormasPago Is Nothing OrElse Me.xtRealRespuestaConsultarFormasPago.arrayFormasPago Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarFormasPago.arrayFormasPago.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarFormasPago.arrayFormasPago(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType, from arrayCuitPaises.
            Case "tConsultarCuitPaises".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The count and the element reads follow the same rules as the other code
                        ' tables. A stored reply with an empty array, rather than Nothing, returns
                        ' "0" through Length.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarCuitPaises Is Nothing OrElse Me.xtRespuestaConsultarCuitPaises.arrayCuitPaises Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarCuitPaises.arrayCuitPaises.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The arrayCuitPaises elements are read as
                                ' CodigoDescripcionStringType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarCuitPaises.arrayCuitPaises(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production table, xtRealRespuestaConsultarCuitPaises.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarCuitPaises Is Nothing OrElse Me.xtRealRespuestaConsultarCuitPaises.arrayCuitPaises Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarCuitPaises.arrayCuitPaises.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarCuitPaises.arrayCuitPaises(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType, from arrayTiposMoneda.
            Case "tConsultarMonedas".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' For example, with 3 currencies stored, ITEMCANTIDAD gives "3", and index
                        ' 2 is the last valid element.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarMonedas Is Nothing OrElse Me.xtRespuestaConsultarMonedas.arrayTiposMoneda Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarMonedas.arrayTiposMoneda.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The currency elements in arrayTiposMoneda are read as
                                ' CodigoDescripcionStringType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarMonedas.arrayTiposMoneda(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production currency table, xtRealRespuestaConsultarMonedas.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarMonedas Is Nothing OrElse Me.xtRealRespuestaConsultarMonedas.arrayTiposMoneda Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarMonedas.arrayTiposMoneda.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarMonedas.arrayTiposMoneda(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType, from arrayNovedades.
            Case "tConsultarNovedades".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The novedades table keeps the code-table shape: the first segment holds
                        ' either the count or a property name, and the remaining segments are
                        ' ignored.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarNovedades Is Nothing OrElse Me.xtRespuestaConsultarNovedades.arrayNovedades Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarNovedades.arrayNovedades.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The novedades elements are read as CodigoDescripcionStringType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarNovedades.arrayNovedades(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production novedades table, xtRealRespuestaConsultarNovedades.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarNovedades Is Nothing OrElse Me.xtRealRespuestaConsultarNovedades.arrayNovedades Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarNovedades.arrayNovedades.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarNovedades.arrayNovedades(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionStringType, from arrayPaises.
            Case "tConsultarPaises".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The country table is read the same way. A negative nIndice throws on the
                        ' indexing and records 199.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarPaises Is Nothing OrElse Me.xtRespuestaConsultarPaises.arrayPaises Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarPaises.arrayPaises.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The elements in arrayPaises are read as
                                ' CodigoDescripcionStringType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarPaises.arrayPaises(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production country table, xtRealRespuestaConsultarPaises.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarPaises Is Nothing OrElse Me.xtRealRespuestaConsultarPaises.arrayPaises Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarPaises.arrayPaises.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionStringType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarPaises.arrayPaises(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionType, from arrayRelacionesEmisorReceptor.
            Case "tConsultarRelacionEmisorReceptor".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The relation table follows the same count-or-property rule, applied to
                        ' arrayRelacionesEmisorReceptor.
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarRelacionEmisorReceptor Is Nothing OrElse Me.xtRespuestaConsultarRelacionEmisorReceptor.arrayRelacionesEmisorReceptor Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarRelacionEmisorReceptor.arrayRelacionesEmisorReceptor.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The relation elements are CodigoDescripcionType.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarRelacionEmisorReceptor.arrayRelacionesEmisorReceptor(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production relation table,
                    ' xtRealRespuestaConsultarRelacionEmisorReceptor.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarRelacionEmisorReceptor Is Nothing OrElse Me.xtRealRespuestaConsultarRelacionEmisorReceptor.arrayRelacionesEmisorReceptor Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarRelacionEmisorReceptor.arrayRelacionesEmisorReceptor.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarRelacionEmisorReceptor.arrayRelacionesEmisorReceptor(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The elements are read as CodigoDescripcionType, from arrayTiposComprobantes.
            Case "tConsultarTiposComprobantes".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' The comprobante-type table follows the common rule. It is the last
                        ' method label, so any method name that matches none of the labels falls
                        ' out of the Select with cResultado still "".
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRespuestaConsultarTiposComprobantes Is Nothing OrElse Me.xtRespuestaConsultarTiposComprobantes.arrayTiposComprobantes Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRespuestaConsultarTiposComprobantes.arrayTiposComprobantes.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                ' The comprobante-type elements are read as CodigoDescripcionType
                                ' from arrayTiposComprobantes.
                                Dim oPropiedad As PropertyInfo = GetType(turismoTest.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRespuestaConsultarTiposComprobantes.arrayTiposComprobantes(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production comprobante-type table,
                    ' xtRealRespuestaConsultarTiposComprobantes, read with
                    ' turismo.CodigoDescripcionType.
                    Try
                        Select Case cPropiedad1
                            Case "itemcantidad".ToUpper
                                If Me.xtRealRespuestaConsultarTiposComprobantes Is Nothing OrElse Me.xtRealRespuestaConsultarTiposComprobantes.arrayTiposComprobantes Is Nothing Then
                                    cResultado = "0"
                                Else
                                    cResultado = Me.xtRealRespuestaConsultarTiposComprobantes.arrayTiposComprobantes.Length
                                End If
                            Case Else
                                Dim cValorLeido As Object

                                Dim oPropiedad As PropertyInfo = GetType(turismo.CodigoDescripcionType).GetProperty(cPropiedad1, BindingFlags.Instance + BindingFlags.Public + BindingFlags.IgnoreCase)
                                cValorLeido = oPropiedad.GetValue(Me.xtRealRespuestaConsultarTiposComprobantes.arrayTiposComprobantes(nIndice), Nothing)

                                cResultado = cValorLeido.ToString
                        End Select
                    Catch ex As Exception
                        ' This last catch records 199 and the same message layout as every other
                        ' branch, and control then reaches the Return.
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad1 & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
        End Select

        ' Returns "" for an unknown method and for any failure; only the error fields tell the two
        ' apart.
        Return cResultado

    End Function

End Class
