Imports System.Net.Mime.MediaTypeNames
Imports System.Windows.Forms
Imports System
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Reflection

Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.Xml
Imports System.ServiceModel
Imports WSAFIPFEC.WSAFIP.AduanaDQV201
Imports System.Web.Script.Serialization


Partial Public Class Factura

    '// Campos dinamicos en leer propiedad
    Function fecLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        ' Reads one value from the reply stored for cMetodo and returns it as text. cTexto is a
        ' dotted path of up to five segments, matched without regard to case. nIndice picks the
        ' row of the first array on the path, and nSubIndice picks the row of an array nested
        ' inside that row. Any failure inside the branches returns "" and sets iUltimoNumeroError
        ' to 199, so "" alone cannot tell an empty value from a failed read. A method name not
        ' listed below returns "" and sets no error. A successful read does not clear
        ' iUltimoNumeroError or strUltimoMensajeError, so the caller must reset them before the
        ' call if it relies on them.
        Dim lRetorno As Boolean = True
        ' First path segment after uppercasing. Every method branch selects on it first. The
        ' single-segment methods (the reference lists, the amount query and the operation results)
        ' also pass it straight to GetProperty as the field name.
        Dim strpropiedad As String = ""
        ' Second segment. Under most methods it holds one of three things: the array or object to
        ' descend into, ITEMCANTIDAD for a count, or the field name read from row nIndice.
        Dim strCampo As String = ""
        ' Third segment. It becomes the field name when the second segment names an array or a
        ' single object inside a voucher, account or list row.
        Dim strCampo1 As String = ""
        ' Fourth segment. Only the associated-note and invoice paths of the current-account reply
        ' read a field from it. Everywhere else it appears only in the error message built by the
        ' Catch blocks.
        Dim strCampo2 As String = ""
        Dim strSubPropiedad As String = ""
        ' Position of the first dot in whatever is left of the path, or -1 when no dot remains.
        ' Each of the five peel steps overwrites it before using it.
        Dim intPosicion As Integer
        ' Holds what PropertyInfo.GetValue returns. It is typed Object because the field type
        ' changes with the path. Value-type fields arrive boxed and become text only in the
        ' ToString call that follows each read.
        Dim oValorPropiedad As Object = Nothing
        ' The text handed back to the caller. Each successful branch assigns it as its final step,
        ' so it holds either a finished value or its starting value. Only the transfer branch can
        ' assign it twice in one call.
        Dim rspropiedad As String

        '//separar el nombre de las propiedades
        cTexto = cTexto.Trim.ToUpper()
        ' Starts empty, so a method or path that assigns nothing returns the same text as a failed
        ' read. cTexto and cMetodo are uppercased because every Case label below is built with
        ' ToUpper(), so "ArrayComprobantes" and "arraycomprobantes" reach the same branch. A
        ' Nothing cTexto throws NullReferenceException in the Trim call, outside every Try, so
        ' that exception reaches the caller instead of becoming error 199.
        rspropiedad = ""

        '//llenar propiedad
        cMetodo = cMetodo.ToUpper()
        ' cMetodo, uppercased just above, is not trimmed, unlike cTexto. A method name with
        ' surrounding spaces therefore matches no branch and returns "" with no error code set. A
        ' Nothing cMetodo throws in the ToUpper call and reaches the caller.
        lRetorno = True

        ' The path is peeled one segment at a time: each block takes the text before the first dot
        ' and keeps the rest for the next block. Example:
        ' "ctacte.arrayNotasDCAsociadas.arrayItems.itemcantidad" gives strpropiedad "CTACTE",
        ' strCampo "ARRAYNOTASDCASOCIADAS", strCampo1 "ARRAYITEMS", strCampo2 "ITEMCANTIDAD" and
        ' strSubPropiedad "".
        intPosicion = cTexto.IndexOf(".")

        ' With no dot left, the whole rest becomes this segment and cTexto becomes "", so every
        ' later segment is also "". A path ending in a dot, such as "A.B.", gives an empty third
        ' segment.
        If intPosicion >= 0 Then
            ' Example: "arrayComprobantes.estado.<field>", once uppercased, has its first dot at
            ' index 17. The 17 characters before it, "ARRAYCOMPROBANTES", become the first
            ' segment.
            strpropiedad = cTexto.Substring(0, intPosicion)
            ' Cutting at intPosicion + 1 drops the dot itself. In the example cTexto becomes
            ' "ESTADO.<FIELD>", which the next step splits again.
            cTexto = cTexto.Substring(intPosicion + 1)
        Else
            ' A one-segment path such as "itemcantidad" ends up whole in strpropiedad. That is the
            ' shape the reference-list, amount and operation methods read.
            strpropiedad = cTexto
            cTexto = ""
        End If

        ' The same peel step for the second segment. It runs on the text left by the block above,
        ' so the order of these blocks fixes which variable gets which segment.
        intPosicion = cTexto.IndexOf(".")
        If intPosicion >= 0 Then
            ' Continuing the example, "ESTADO.<FIELD>" has its dot at index 6. strCampo becomes
            ' "ESTADO" and the field name is left for the third step.
            strCampo = cTexto.Substring(0, intPosicion)
            cTexto = cTexto.Substring(intPosicion + 1)
        Else
            strCampo = cTexto
            cTexto = ""
        End If

        intPosicion = cTexto.IndexOf(".")
        If intPosicion >= 0 Then
            ' For the four-segment note paths such as "ctacte.notasdcasociadas.items.<field>",
            ' this step yields "ITEMS" and leaves the field name for strCampo2.
            strCampo1 = cTexto.Substring(0, intPosicion)
            cTexto = cTexto.Substring(intPosicion + 1)
        Else
            ' In the estado example no dot remains here, so the field name lands in strCampo1 and
            ' cTexto is emptied. The two later steps then find no dot and copy that emptied text
            ' into strCampo2 and strSubPropiedad.
            strCampo1 = cTexto
            cTexto = ""
        End If

        intPosicion = cTexto.IndexOf(".")
        If intPosicion >= 0 Then
            strCampo2 = cTexto.Substring(0, intPosicion)
            cTexto = cTexto.Substring(intPosicion + 1)
        Else
            strCampo2 = cTexto
            cTexto = ""
        End If

        ' Text after the fifth segment stays in cTexto, and no branch below reads it.
        intPosicion = cTexto.IndexOf(".")
        If intPosicion >= 0 Then
            strSubPropiedad = cTexto.Substring(0, intPosicion)
            cTexto = cTexto.Substring(intPosicion + 1)
        Else
            strSubPropiedad = cTexto
            cTexto = ""
        End If
        ' Each method branch reads from its own stored reply field. Modo chooses between the Test
        ' reply, read through WSAFIPFEC.FECTest types, and the Real reply, read through
        ' WSAFIPFE.afipFEC types. Any Modo other than modoFiscal.Test takes the production branch.
        ' A path added on one side must also be added on the other side with the matching types,
        ' or it works in only one mode.
        Select Case cMetodo

            ' Each label is built with the same ToUpper call that was applied to cMetodo. Whatever
            ' culture uppercases the input also uppercases the label, so the two stay comparable.
            ' The method chosen here fixes which stored reply fields are read, so a path read
            ' under a different method name looks into a different reply object.
            Case "fecconsultarComprobantes".ToUpper()
                ' The Test tree reads xfecrespuestaconsultarComprobante. The Else branch mirrors
                ' it against xfecRealrespuestaconsultarComprobante.
                If (Me.Modo = modoFiscal.Test) Then

                    '// llenar propiedades
                    Try
                        ' Both the segment and the labels are uppercase, so the match does not
                        ' depend on the project's Option Compare setting.
                        Select Case strpropiedad
                            ' Three names reach the same voucher array. The path is NAME.<field>
                            ' for a field of voucher nIndice, NAME.ITEMCANTIDAD for the voucher
                            ' count, or NAME.<nested array>.<field> for a row inside voucher
                            ' nIndice.
                            Case "arraycuentacorriente".ToUpper(), "cuentacorriente".ToUpper(), "arrayComprobantes".ToUpper()
                                ' Every branch under this Select except ITEMCANTIDAD starts by
                                ' indexing arrayComprobantes(nIndice). A reply with a Nothing
                                ' voucher array makes those reads end as error 199, while the
                                ' plain voucher count still returns "0".
                                Select Case strCampo
                                    ' Rows of this nested array are picked with nSubIndice inside
                                    ' voucher nIndice. Example: nIndice 1 and nSubIndice 0 read
                                    ' the first item of the second voucher.
                                    Case "arrayitems".ToUpper(), "items".ToUpper()
                                        ' Only nSubIndice picks the item here, because nIndice was
                                        ' already spent choosing the voucher.
                                        Select Case strCampo1
                                            ' ITEMCANTIDAD is always taken as a count, never as a
                                            ' property name. A Nothing array counts as "0". The
                                            ' voucher at nIndice must exist, or indexing throws
                                            ' and the call ends as error 199.
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayItems Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    ' Length counts the rows. A voucher with 3 items
                                                    ' returns "3", and the valid nSubIndice values for
                                                    ' its items are then 0 to 2.
                                                    rspropiedad = (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayItems.Length).ToString()
                                                End If
                                            Case Else


                                                ' The type named here must be the type of the rows
                                                ' being read, because GetValue checks the target
                                                ' against the property's declaring type.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ItemType)
                                                Dim pi As PropertyInfo
                                                ' IgnoreCase lets the uppercased segment find the
                                                ' mixed-case property. A name that matches no public
                                                ' instance property gives Nothing, and pi.GetValue
                                                ' then throws NullReferenceException, which the
                                                ' Catch below turns into error 199. If a type ever
                                                ' held two properties whose names differ only by
                                                ' case, GetProperty would throw
                                                ' AmbiguousMatchException and end the same way.
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' A row whose type differs from the one passed to
                                                ' GetProperty makes GetValue throw TargetException.
                                                ' An index outside the array throws
                                                ' IndexOutOfRangeException. Both end as error 199.
                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayItems(nSubIndice), Nothing)
                                                ' ToString on a Nothing value throws, so a field
                                                ' left out of the reply ends as error 199 rather
                                                ' than "". Numbers and dates are formatted with the
                                                ' current culture. An array-valued property gives
                                                ' its type name, not its contents.
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    ' The same nested pattern as the items: ITEMCANTIDAD counts
                                    ' the rows of voucher nIndice, and any other third segment is
                                    ' a field of row nSubIndice.
                                    Case "arraySubtotalesIVA".ToUpper(), "SubtotalesIVA".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arraySubtotalesIVA Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    ' Example: a voucher whose arraySubtotalesIVA holds
                                                    ' two rows returns "2".
                                                    rspropiedad = (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arraySubtotalesIVA.Length).ToString()

                                                End If
                                            Case Else
                                                ' The field name is resolved against
                                                ' SubtotalIVAType, so a name that works for items
                                                ' resolves here only if SubtotalIVAType declares it
                                                ' too. A name it does not declare ends as 199.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.SubtotalIVAType)

                                                Dim pi As PropertyInfo
                                                ' BindingFlags Instance and Public restrict the
                                                ' search to public instance properties. Static
                                                ' properties, non-public ones and plain public
                                                ' fields are not returned by GetProperty, and any of
                                                ' those names ends as 199.
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' The second argument, Nothing, passes no index
                                                ' arguments, which suits ordinary non-indexed
                                                ' properties. Example: nIndice 0 and nSubIndice 1
                                                ' read the second subtotal row of the first voucher.
                                                ' If that voucher holds only one row, the index
                                                ' throws and the call ends as 199.
                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arraySubtotalesIVA(nSubIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' Nested rows inside voucher nIndice are picked with
                                    ' nSubIndice, as for items and VAT subtotals.
                                    Case "arrayOtrosTributos".ToUpper(), "OtrosTributos".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' A present but empty array also yields "0" through
                                                ' Length, so the caller cannot tell an absent array
                                                ' from an empty one.
                                                If (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayOtrosTributos Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayOtrosTributos.Length).ToString()
                                                End If
                                            Case Else
                                                ' Rows of arrayOtrosTributos are read through
                                                ' OtroTributoType. nSubIndice has to stay below the
                                                ' count that the ITEMCANTIDAD path of this same
                                                ' branch returns.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.OtroTributoType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayOtrosTributos(nSubIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' Rejection reasons of voucher nIndice. The row is nSubIndice,
                                    ' and a Nothing array counts as "0".
                                    Case "arrayMotivosRechazo".ToUpper(), "MotivosRechazo".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' Only the rejection array is tested for Nothing. If
                                                ' the slot at nIndice exists but holds Nothing,
                                                ' reading arrayMotivosRechazo from it throws
                                                ' NullReferenceException and also ends as 199.
                                                If (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayMotivosRechazo Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    ' .ToString without parentheses is the same
                                                    ' parameterless call as .ToString() elsewhere. An
                                                    ' Integer count prints as plain digits, such as "4".
                                                    rspropiedad = (Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayMotivosRechazo.Length).ToString
                                                End If
                                            Case Else
                                                ' Example: nIndice 2 and nSubIndice 0 read the first
                                                ' rejection reason of the third voucher.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.MotivoRechazoType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayMotivosRechazo(nSubIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' The voucher count sits one level higher than the nested
                                    ' counts. It is read from the second segment, as in
                                    ' ARRAYCOMPROBANTES.ITEMCANTIDAD.
                                    Case "itemcantidad".ToUpper()
                                        ' This count tests only the voucher array. If no reply
                                        ' object is stored at all, reaching its property throws
                                        ' and the call ends as 199 rather than returning "0".
                                        If (Me.xfecrespuestaconsultarComprobante.arrayComprobantes Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: a reply holding 5 vouchers returns "5", so
                                            ' nIndice ranges over 0 to 4 for every voucher path.
                                            rspropiedad = (Me.xfecrespuestaconsultarComprobante.arrayComprobantes.Length).ToString
                                        End If

                                    ' ESTADO and IDCOMPROBANTEASOCIADO are single objects, not
                                    ' arrays. The third segment names their field, and only
                                    ' nIndice is used. Example: "arrayComprobantes.estado.<field>"
                                    ' with nIndice 2 reads the state of the third voucher.
                                    Case "estado".ToUpper()

                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCmpType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' If voucher nIndice carries no estado object, GetValue
                                        ' receives Nothing as its target and throws
                                        ' TargetException. The state read then ends as 199 instead
                                        ' of returning empty text.
                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).estado, Nothing)
                                        ' A Boolean field comes back as "True" or "False". A Date
                                        ' field comes back in the current culture's default
                                        ' format, so the text changes with the machine's regional
                                        ' settings.
                                        rspropiedad = oValorPropiedad.ToString()

                                    ' The associated voucher id of voucher nIndice. The field
                                    ' comes from the third segment, and nSubIndice is ignored.
                                    Case "idComprobanteAsociado".ToUpper()
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' The same target rule applies here: a voucher without an
                                        ' idComprobanteAsociado object ends as 199.
                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice).idComprobanteAsociado, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                    ' Any other second segment is a direct property of voucher
                                    ' nIndice.
                                    Case Else
                                        ' ComprobanteType is searched with strCampo, the second
                                        ' segment. "arrayComprobantes.<field>" reads a voucher
                                        ' field, and any segments after it are ignored.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.ComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayComprobantes(nIndice), Nothing)
                                        ' When the field holds a nested object rather than a
                                        ' scalar, ToString gives whatever that class returns. For
                                        ' a class without its own override, that is the type name.
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select


                            ' Observations are a flat array directly under the reply. The field is
                            ' the second segment, the row is nIndice, and nSubIndice is not used.
                            Case "arrayObservaciones".ToUpper(), "observaciones".ToUpper()
                                ' This Case is tested before the Case Else below, so OBSERVACIONES
                                ' and ARRAYOBSERVACIONES reach the observation rows instead of the
                                ' reply-property lookup.
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        ' No index is used for this count, so it can be read even
                                        ' when the reply holds no vouchers.
                                        If (Me.xfecrespuestaconsultarComprobante.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecrespuestaconsultarComprobante.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else

                                        ' Observation rows are CodigoDescripcionType, and nIndice
                                        ' picks the row. Voucher reads and observation reads share
                                        ' that one parameter, so a caller reading both must reset
                                        ' it between calls.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select
                            ' Any other first segment is a property of the reply itself. Only that
                            ' segment is read, and nIndice is ignored.
                            Case Else

                                ' The lookup runs on the reply type itself, so scalar reply fields
                                ' are read with a one-segment path and nothing deeper.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarCmpReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' With no stored reply, GetValue has no target and throws
                                ' TargetException, so the call ends as 199.
                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarComprobante, Nothing)
                                ' An enum-typed field returns its member name, not its number.
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        ' 199 is the single code this function sets for every failure: unknown
                        ' segment, missing property, index out of range, or a Nothing value. The
                        ' message joins the segments without separators and ends with nIndice;
                        ' nSubIndice is not included. Example: segments "ARRAYCOMPROBANTES",
                        ' "ARRAYITEMS", "X", "" and nIndice 0 give "<exception text> error
                        ' propiedadARRAYCOMPROBANTESARRAYITEMSX0".
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                Else

                    '// llenar propiedades
                    Try
                        ' The production tree follows the same paths as the Test tree above, with
                        ' one extra branch, INFOTRANSFERENCIA.
                        Select Case strpropiedad
                            ' The aliases match the Test tree one for one, so a caller that
                            ' switches Modo needs no path change.
                            Case "arraycuentacorriente".ToUpper(), "cuentacorriente".ToUpper(), "arrayComprobantes".ToUpper()
                                Select Case strCampo
                                    Case "arrayitems".ToUpper(), "items".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' Switching Modo between reads changes which stored
                                                ' reply this path reaches. A count taken in one mode
                                                ' says nothing about the rows stored for the other.
                                                If (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayItems Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayItems.Length).ToString()
                                                End If
                                            Case Else


                                                ' Production rows are read through afipFEC types. A
                                                ' FECTest type here would make GetValue throw
                                                ' TargetException on every row.
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ItemType)
                                                Dim pi As PropertyInfo
                                                ' IgnoreCase is needed on this side too: the
                                                ' uppercased segment has to match the mixed-case
                                                ' property names of the afipFEC types.
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' Example: nIndice 1 and nSubIndice 3 read the
                                                ' fourth item of the second production voucher.
                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayItems(nSubIndice), Nothing)
                                                ' Numbers are formatted with the current culture. A
                                                ' Decimal field holding 1234.5 returns "1234,5"
                                                ' under a culture whose decimal separator is a
                                                ' comma.
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    Case "arraySubtotalesIVA".ToUpper(), "SubtotalesIVA".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arraySubtotalesIVA Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arraySubtotalesIVA.Length).ToString()

                                                End If
                                            Case Else
                                                ' The Test and production trees use separate types
                                                ' that share names. Each tree names its own, which
                                                ' is why this one comes from afipFEC.
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.SubtotalIVAType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' Example: nIndice 0 and nSubIndice 0 read the first
                                                ' subtotal row of the first production voucher.
                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arraySubtotalesIVA(nSubIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    Case "arrayOtrosTributos".ToUpper(), "OtrosTributos".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayOtrosTributos Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayOtrosTributos.Length).ToString()
                                                End If
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.OtroTributoType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' Example: nIndice 3 and nSubIndice 1 read the
                                                ' second arrayOtrosTributos row of the fourth
                                                ' production voucher.
                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayOtrosTributos(nSubIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    Case "arrayMotivosRechazo".ToUpper(), "MotivosRechazo".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' A Nothing rejection array on the production
                                                ' voucher counts as "0". Reading this count first
                                                ' lets the caller keep nSubIndice in range for the
                                                ' rows.
                                                If (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayMotivosRechazo Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayMotivosRechazo.Length).ToString
                                                End If
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.MotivoRechazoType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).arrayMotivosRechazo(nSubIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' The production voucher count, read from the second segment
                                    ' as in the Test tree.
                                    Case "itemcantidad".ToUpper()
                                        ' The production voucher count likewise tests only the
                                        ' array, so a production reply object must be stored for
                                        ' this path to return "0".
                                        If (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes.Length).ToString
                                        End If

                                    ' State of production voucher nIndice. The field comes from
                                    ' the third segment, and nSubIndice is unused.
                                    Case "estado".ToUpper()

                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCmpType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).estado, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                    ' Production counterpart of the associated-id read. A voucher
                                    ' without idComprobanteAsociado ends as 199.
                                    Case "idComprobanteAsociado".ToUpper()
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).idComprobanteAsociado, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                    ' Only the production tree has this branch. In Test mode,
                                    ' INFOTRANSFERENCIA reaches the Case Else of that tree and is
                                    ' read as a direct voucher property, giving the text of the
                                    ' whole object.
                                    Case "infotransferencia".ToUpper()
                                        ' Failures in this inner Try stay inside it and never
                                        ' reach the outer Catch. Even an nIndice past the last
                                        ' voucher, or a missing production reply, only sets
                                        ' xfecrealagente to Nothing.
                                        Try
                                            ' infoTransferencia.Item can hold either of two kinds
                                            ' of transfer data. Each copy is tried in its own Try
                                            ' and set to Nothing when the assignment fails, so the
                                            ' checks below decide which type the field is read
                                            ' through. Both copies live in instance fields and are
                                            ' overwritten on every call that reaches this branch.
                                            Me.xfecrealagente = Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).infoTransferencia.Item
                                        Catch ex As Exception
                                            ' When the voucher has no infoTransferencia, both
                                            ' copies end as Nothing, neither branch below runs,
                                            ' and the call returns "" with no error set.
                                            Me.xfecrealagente = Nothing
                                        End Try
                                        ' A second, independent attempt on the same Item. Whether
                                        ' it succeeds depends only on whether Item can be assigned
                                        ' to the type of xfecrealsca, not on how the first attempt
                                        ' ended.
                                        Try
                                            Me.xfecrealsca = Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice).infoTransferencia.Item
                                        Catch ex As Exception
                                            Me.xfecrealsca = Nothing
                                        End Try

                                        ' The field name is the third segment, and only nIndice is
                                        ' used, because the transfer data is a single object per
                                        ' voucher.
                                        If xfecrealagente Is Nothing = False Then
                                            Select Case strCampo1
                                                Case Else
                                                    ' GetValue succeeds only when the object held is an
                                                    ' InfoAgtDptoCltvType or derives from it. Any other
                                                    ' object makes it throw TargetException, and the
                                                    ' call ends as 199.
                                                    Dim t As Type = GetType(WSAFIPFE.afipFEC.InfoAgtDptoCltvType)
                                                    Dim pi As PropertyInfo
                                                    pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                    oValorPropiedad = pi.GetValue(Me.xfecrealagente, Nothing)
                                                    rspropiedad = oValorPropiedad.ToString()
                                            End Select
                                        End If

                                        ' This check runs whether or not the one above ran. When
                                        ' it runs, its result replaces any value set there, and a
                                        ' failure here turns the whole call into error 199.
                                        If xfecrealsca Is Nothing = False Then
                                            Select Case strCampo1
                                                Case Else
                                                    ' The field is resolved on InfoSCAType, so only the
                                                    ' names that type declares can be read through this
                                                    ' path.
                                                    Dim t As Type = GetType(WSAFIPFE.afipFEC.InfoSCAType)
                                                    Dim pi As PropertyInfo
                                                    pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                    oValorPropiedad = pi.GetValue(Me.xfecrealsca, Nothing)
                                                    rspropiedad = oValorPropiedad.ToString()
                                            End Select
                                        End If

                                    ' Any other second segment is a direct property of production
                                    ' voucher nIndice.
                                    Case Else
                                        ' Example: "arrayComprobantes.<field>" with nIndice 0
                                        ' reads that field of the first production voucher.
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.ComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayComprobantes(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select


                            ' Production observations: the field is the second segment and the row
                            ' is nIndice.
                            Case "arrayObservaciones".ToUpper(), "observaciones".ToUpper()
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealrespuestaconsultarComprobante.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealrespuestaconsultarComprobante.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else

                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select
                            ' Any other first segment is a property of the production reply.
                            ' nIndice is ignored.
                            Case Else

                                ' The type must be afipFEC.ConsultarCmpReturnType to match
                                ' xfecRealrespuestaconsultarComprobante. The Test reply type would
                                ' make GetValue reject the target.
                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarCmpReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarComprobante, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        ' Same error code and message layout as the Test branch, so the caller
                        ' cannot tell from the error which mode failed.
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' Three spellings select the same current-account reply. A path starts with
            ' CUENTACORRIENTE or CTACTE for the account, ARRAYOBSERVACIONES or OBSERVACIONES for
            ' observations, or names a reply property directly.
            Case "fecconsultarCtaCte".ToUpper, "fecconsultarctascte".ToUpper(), "fecconsultactascte".ToUpper()
                ' Modo is read outside the Try, so only the reads inside the Try are covered by
                ' the 199 handling.
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        ' Test side of the current-account reply. The production side repeats the
                        ' same paths against xfecRealrespuestaconsultarCtasCte.
                        Select Case strpropiedad
                            ' CUENTACORRIENTE and CTACTE both mean the single account held in
                            ' ctaCte. Under fecconsultarCtasCtes the same word CTACTE means a list
                            ' of accounts, so the method name decides the shape of the path.
                            Case "cuentacorriente".ToUpper(), "ctacte".ToUpper()

                                '// llenar propiedades
                                Select Case strCampo
                                    ' Arrays held directly by the account have no outer array, so
                                    ' nIndice picks their row and nSubIndice is not used. Example:
                                    ' "ctacte.arrayRetenciones.<field>" with nIndice 3 reads the
                                    ' fourth row.
                                    Case "arrayAjustesOperacion".ToUpper(), "ajustesoperacion".ToUpper()
                                        ' A third segment of ITEMCANTIDAD counts the adjustment
                                        ' rows. Any other third segment is read as an
                                        ' AjusteOperacionType field of row nIndice.
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' Only the adjustment array is tested for Nothing. A
                                                ' stored reply whose ctaCte is Nothing throws when
                                                ' ctaCte is dereferenced and ends as 199.
                                                If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayAjustesOperacion Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    ' Example: two adjustments give "2", and their rows
                                                    ' are then read with nIndice 0 and 1.
                                                    rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayAjustesOperacion.Length).ToString()
                                                End If
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.AjusteOperacionType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)
                                                ' An nIndice at or past the count throws
                                                ' IndexOutOfRangeException. nSubIndice has no effect
                                                ' on this path.
                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayAjustesOperacion(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    ' The same shape as the adjustments: rows are picked with
                                    ' nIndice, and ITEMCANTIDAD counts them.
                                    Case "arrayFormasCancelacion".ToUpper(), "FormasCancelacion".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayFormasCancelacion Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayFormasCancelacion.Length).ToString()
                                                End If
                                            Case Else
                                                ' Cancellation-form rows are CodigoDescripcionType,
                                                ' the same row type as the observations, so the same
                                                ' field names read both.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' Example: nIndice 1 reads the second row of
                                                ' arrayFormasCancelacion.
                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayFormasCancelacion(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    ' Associated notes add one level. nIndice picks the note,
                                    ' nSubIndice picks the row of the array inside it, and the
                                    ' field comes from the fourth segment. Example:
                                    ' "ctacte.arrayNotasDCAsociadas.arrayItems.itemcantidad" with
                                    ' nIndice 1 counts the items of the second note.
                                    Case "arrayNotasDCAsociadas".ToUpper(), "NotasDCAsociadas".ToUpper()
                                        ' The third segment chooses what is read from the notes.
                                        ' ITEMCANTIDAD counts them. ESTADO and the four array
                                        ' names go one level deeper. Any other name is a
                                        ' ComprobanteType field of note nIndice.
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' At this level ITEMCANTIDAD counts notes, not rows
                                                ' inside a note. Example:
                                                ' "ctacte.notasdcasociadas.itemcantidad" with three
                                                ' stored notes returns "3".
                                                If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas.Length).ToString
                                                End If

                                            ' ESTADO is a single object per note, so the fourth
                                            ' segment names its field and nSubIndice is not used.
                                            Case "estado".ToUpper()

                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCmpType)
                                                Dim pi As PropertyInfo
                                                ' strCampo2 carries the field name here because
                                                ' strCampo1 was already used to select ESTADO.
                                                pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).estado, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                            Case "arrayitems".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        ' The note at nIndice must exist before its array
                                                        ' can be checked. A missing note ends as error 199,
                                                        ' not "0".
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayItems Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayItems.Length).ToString()
                                                        End If
                                                    Case Else
                                                        ' Note items are the same ItemType as voucher items,
                                                        ' so a field name that works under
                                                        ' fecconsultarComprobantes also works here.
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.ItemType)

                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)
                                                        ' Example: nIndice 0 and nSubIndice 2 read the third
                                                        ' item of the first associated note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayItems(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()

                                                End Select

                                            ' At this level the short alias is RECHAZO. The fourth
                                            ' segment names the field of row nSubIndice.
                                            Case "arrayMotivosRechazo".ToUpper(), "rechazo".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayMotivosRechazo Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayMotivosRechazo.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.MotivoRechazoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 1 and nSubIndice 0 read the first
                                                        ' rejection reason of the second note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayMotivosRechazo(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' Other taxes of note nIndice. The row is nSubIndice,
                                            ' and the fourth segment is the field or ITEMCANTIDAD.
                                            Case "arrayOtrosTributos".ToUpper(), "otrosTributos".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayOtrosTributos Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayOtrosTributos.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.OtroTributoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 2 and nSubIndice 1 read the
                                                        ' second arrayOtrosTributos row of the third note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayOtrosTributos(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' VAT subtotals of note nIndice, with the same
                                            ' indexing as the other note arrays.
                                            Case "arraySubtotalesIVA".ToUpper(), "SubtotalesIVA".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arraySubtotalesIVA Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arraySubtotalesIVA.Length).ToString()
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.SubtotalIVAType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 0 and nSubIndice 0 read the first
                                                        ' subtotal row of the first note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arraySubtotalesIVA(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' Any other third segment is a direct property of note
                                            ' nIndice.
                                            Case Else
                                                ' Notes are read through ComprobanteType, the same
                                                ' type used for vouchers and for the invoice. A
                                                ' field name valid for one of them resolves for all
                                                ' three.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ComprobanteType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' Rows directly under the account are picked with nIndice. A
                                    ' third segment of ITEMCANTIDAD returns the count.
                                    Case "arrayRetenciones".ToUpper(), "Retenciones".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayRetenciones Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    ' Example: an account holding four rows in
                                                    ' arrayRetenciones returns "4".
                                                    rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayRetenciones.Length).ToString()
                                                End If
                                            Case Else
                                                ' RetencionType must match the element type of
                                                ' arrayRetenciones. A field name that works for the
                                                ' adjustments does not resolve here unless
                                                ' RetencionType declares it as well.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.RetencionType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.arrayRetenciones(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' The account state is a single object, read as
                                    ' "ctacte.estadoctacte.<field>". nIndice is ignored.
                                    Case "estadoctacte".ToUpper()
                                        ' A Select holding only Case Else: every third segment is
                                        ' taken as a field of the account state.
                                        Select Case strCampo1
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCtaCteType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' With no estadoCtaCte stored on the account,
                                                ' GetValue has no target and the call ends as 199.
                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.estadoCtaCte, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' The invoice is a single object, so its arrays are indexed
                                    ' with nIndice, not with nSubIndice as for the associated
                                    ' notes. Example: "ctacte.factura.arrayItems.<field>" with
                                    ' nIndice 0 reads the first item of the invoice.
                                    Case "factura".ToUpper()
                                        ' The third segment chooses among the invoice arrays, the
                                        ' invoice state, or a direct invoice field.
                                        Select Case strCampo1
                                            Case "arrayitems".ToUpper(), "items".ToUpper()
                                                ' strCampo2 is already uppercase, so the extra
                                                ' ToUpper here does not change the comparison.
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        ' The count is "0" when the account holds no
                                                        ' invoice or the invoice has no items.
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayItems Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayItems.Length).ToString
                                                        End If
                                                    Case Else
                                                        ' Invoice items use the same ItemType as note and
                                                        ' voucher items.
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.ItemType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 2 reads the third item of the
                                                        ' invoice. This row read does not test factura for
                                                        ' Nothing, so an account without an invoice ends as
                                                        ' 199 here.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayItems(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case "arrayMotivosRechazo".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        ' Both the invoice and its array are tested, so this
                                                        ' count does not fail on a missing invoice. Only the
                                                        ' row read below can.
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayMotivosRechazo Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayMotivosRechazo.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.MotivoRechazoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 0 reads the first rejection
                                                        ' reason of the invoice.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayMotivosRechazo(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' This invoice array has no short alias, so the path
                                            ' must spell out ARRAYSUBTOTALESIVA to reach its rows.
                                            Case "arraySubtotalesIVA".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arraySubtotalesIVA Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arraySubtotalesIVA.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.SubtotalIVAType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 1 reads the second subtotal row
                                                        ' of the invoice.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arraySubtotalesIVA(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case "arrayOtrosTributos".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayOtrosTributos Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayOtrosTributos.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.OtroTributoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 1 reads the second row of the
                                                        ' invoice's arrayOtrosTributos.
                                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.arrayOtrosTributos(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' Invoice state, read as
                                            ' "ctacte.factura.estado.<field>". The field comes
                                            ' from the fourth segment.
                                            Case "estado".ToUpper()
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCmpType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.factura.estado, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                            ' Any other third segment is a direct property of the
                                            ' invoice. nIndice is not used.
                                            Case Else
                                                ' The invoice shares ComprobanteType with vouchers
                                                ' and notes. With no invoice stored, GetValue has no
                                                ' target and the call ends as 199.
                                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ComprobanteType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte.factura, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    ' Any other second segment is a direct property of the
                                    ' account.
                                    Case Else
                                        ' CuentaCorrienteType is searched with the second segment.
                                        ' "ctacte.<field>" reads a scalar field of the account,
                                        ' and further segments are ignored.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CuentaCorrienteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.ctaCte, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select

                            ' These observations hang from the reply, not from the account. The
                            ' path is "observaciones.<field>" with nIndice, or
                            ' "observaciones.itemcantidad".
                            Case "arrayObservaciones".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        ' Only the observation array is tested here. The reply
                                        ' object itself must be stored for this count to return
                                        ' "0".
                                        If (Me.xfecrespuestaconsultarCtasCte.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCte.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first observation of the
                                        ' current-account reply.
                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            ' Any other first segment is a property of the reply. Only one segment
                            ' is read, and nIndice is ignored.
                            Case Else

                                ' Any first segment other than the account and observation names
                                ' is resolved on ConsultarCtaCteReturnType.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarCtaCteReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCte, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        ' Any failure in the Test current-account tree ends here with code 199.
                        ' rspropiedad keeps "" because each read assigns it only as the last step.
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try


                Else
                    ' Mirrors the Test tree above with afipFEC types and
                    ' xfecRealrespuestaconsultarCtasCte. Any path change must be made on both
                    ' sides.
                    Try
                        Select Case strpropiedad
                            Case "cuentacorriente".ToUpper(), "ctacte".ToUpper()

                                '// llenar propiedades
                                Select Case strCampo
                                    Case "arrayAjustesOperacion".ToUpper(), "ajustesoperacion".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayAjustesOperacion Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    ' Example: three production adjustments give "3",
                                                    ' and valid nIndice values for their rows are then 0
                                                    ' to 2.
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayAjustesOperacion.Length).ToString()
                                                End If
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.AjusteOperacionType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)
                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayAjustesOperacion(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    Case "arrayFormasCancelacion".ToUpper(), "FormasCancelacion".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayFormasCancelacion Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayFormasCancelacion.Length).ToString()
                                                End If
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)

                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' Example: nIndice 0 reads the first production row
                                                ' of arrayFormasCancelacion.
                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayFormasCancelacion(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    ' In production, as in Test, the note is picked with nIndice
                                    ' and its inner rows with nSubIndice.
                                    Case "arrayNotasDCAsociadas".ToUpper(), "NotasDCAsociadas".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                ' This count of production notes bounds nIndice for
                                                ' every deeper note path in this tree.
                                                If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas.Length).ToString
                                                End If

                                            Case "estado".ToUpper()

                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCmpType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).estado, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                            Case "arrayitems".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        ' Production note items follow the same rule: note
                                                        ' nIndice must exist, and nSubIndice picks the item.
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayItems Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayItems.Length).ToString()
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.ItemType)

                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)
                                                        ' Example: nIndice 1 and nSubIndice 1 read the
                                                        ' second item of the second production note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayItems(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()

                                                End Select

                                            Case "arrayMotivosRechazo".ToUpper(), "rechazo".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayMotivosRechazo Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayMotivosRechazo.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.MotivoRechazoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 0 and nSubIndice 1 read the
                                                        ' second rejection reason of the first production
                                                        ' note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayMotivosRechazo(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case "arrayOtrosTributos".ToUpper(), "otrosTributos".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayOtrosTributos Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayOtrosTributos.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.OtroTributoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 0 and nSubIndice 2 read the third
                                                        ' arrayOtrosTributos row of the first production
                                                        ' note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arrayOtrosTributos(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case "arraySubtotalesIVA".ToUpper(), "SubtotalesIVA".ToUpper()
                                                Select Case strCampo2
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arraySubtotalesIVA Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arraySubtotalesIVA.Length).ToString()
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.SubtotalIVAType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 2 and nSubIndice 0 read the first
                                                        ' subtotal row of the third production note.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice).arraySubtotalesIVA(nSubIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case Else
                                                ' Production notes are read through
                                                ' afipFEC.ComprobanteType, with the third segment as
                                                ' the field name.
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ComprobanteType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayNotasDCAsociadas(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    Case "arrayRetenciones".ToUpper(), "Retenciones".ToUpper()
                                        Select Case strCampo1
                                            Case "itemcantidad".ToUpper()
                                                If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayRetenciones Is Nothing) Then
                                                    rspropiedad = "0"
                                                Else
                                                    rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayRetenciones.Length).ToString()
                                                End If
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.RetencionType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                ' Example: nIndice 2 reads the third production row
                                                ' of arrayRetenciones.
                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.arrayRetenciones(nIndice), Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    Case "estadoctacte".ToUpper()
                                        ' Only Case Else exists, so the third segment is always
                                        ' taken as a field of the production account state.
                                        Select Case strCampo1
                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCtaCteType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.estadoCtaCte, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()
                                        End Select

                                    ' In production, as in Test, the invoice arrays use nIndice
                                    ' because there is only one invoice per account.
                                    Case "factura".ToUpper()
                                        Select Case strCampo1
                                            Case "arrayitems".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        ' OrElse short-circuits, so a missing production
                                                        ' invoice is never dereferenced here and the count
                                                        ' is "0" rather than error 199.
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayItems Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayItems.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.ItemType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 0 reads the first item of the
                                                        ' production invoice.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayItems(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case "arrayMotivosRechazo".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayMotivosRechazo Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayMotivosRechazo.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.MotivoRechazoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 1 reads the second rejection
                                                        ' reason of the production invoice.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayMotivosRechazo(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' As in the Test tree, only the full name
                                            ' ARRAYSUBTOTALESIVA reaches the production invoice
                                            ' subtotals.
                                            Case "arraySubtotalesIVA".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arraySubtotalesIVA Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arraySubtotalesIVA.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.SubtotalIVAType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arraySubtotalesIVA(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            Case "arrayOtrosTributos".ToUpper(), "items".ToUpper()
                                                Select Case strCampo2.ToUpper()
                                                    Case "itemcantidad".ToUpper()
                                                        If (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura Is Nothing) OrElse (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayOtrosTributos Is Nothing) Then
                                                            rspropiedad = "0"
                                                        Else
                                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayOtrosTributos.Length).ToString
                                                        End If
                                                    Case Else
                                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.OtroTributoType)
                                                        Dim pi As PropertyInfo
                                                        pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                        ' Example: nIndice 0 reads the first
                                                        ' arrayOtrosTributos row of the production invoice.
                                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.arrayOtrosTributos(nIndice), Nothing)
                                                        rspropiedad = oValorPropiedad.ToString()
                                                End Select

                                            ' Production invoice state. The field name comes from
                                            ' the fourth segment.
                                            Case "estado".ToUpper()
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCmpType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo2, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura.estado, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                            Case Else
                                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ComprobanteType)
                                                Dim pi As PropertyInfo
                                                pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte.factura, Nothing)
                                                rspropiedad = oValorPropiedad.ToString()

                                        End Select

                                    ' Any other second segment is a direct property of the
                                    ' production account.
                                    Case Else
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CuentaCorrienteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: "ctacte.<field>" reads that scalar field from
                                        ' the production account, whatever nIndice holds.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.ctaCte, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select

                            Case "arrayObservaciones".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealrespuestaconsultarCtasCte.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCte.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 1 reads the second production
                                        ' observation.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarCtaCteReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCte, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                End If


            ' Two method names share one stored reply. Account rows are read as
            ' "arrayInfosCtaCte.<field>" or "ctacte.<field>", with nIndice picking the row.
            Case "fecconsultarCtasCtes".ToUpper(), "fecconsultarCtasCtes2".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "arrayInfosCtaCte".ToUpper(), "ctacte".ToUpper()

                                '// llenar propiedades
                                Select Case strCampo
                                    ' The row count is taken from the second segment, as in
                                    ' "ctacte.itemcantidad". A Nothing array counts as "0".
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecrespuestaconsultarCtasCtes.arrayInfosCtaCte Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: a reply listing 4 accounts returns "4", so
                                            ' row reads use nIndice 0 to 3.
                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCtes.arrayInfosCtaCte.Length).ToString()
                                        End If
                                    ' IDFACTURACREDITO and ESTADOCTACTE are single objects inside
                                    ' row nIndice, and the third segment names their field.
                                    ' Example: "ctacte.estadoctacte.<field>" with nIndice 0 reads
                                    ' the state of the first row.
                                    Case "idFacturaCredito".ToUpper()
                                        ' IdComprobanteType is also used for associated-voucher
                                        ' and note ids elsewhere in this function, so the same
                                        ' field names apply.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' A row without idFacturaCredito makes GetValue throw
                                        ' TargetException, and the call ends as 199.
                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCtes.arrayInfosCtaCte(nIndice).idFacturaCredito, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                    Case "estadoctacte".ToUpper()
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCtaCteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 1 with a field name in the third
                                        ' segment reads that field from the second account's
                                        ' estadoCtaCte.
                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCtes.arrayInfosCtaCte(nIndice).estadoCtaCte, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                    ' Any other second segment is a direct property of row
                                    ' nIndice.
                                    Case Else
                                        ' InfoCtaCteType is the row type of arrayInfosCtaCte, and
                                        ' the second segment names its field.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.InfoCtaCteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCtes.arrayInfosCtaCte(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select

                            ' Observations of this reply: the field is the second segment and the
                            ' row is nIndice.
                            Case "arrayObservaciones".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecrespuestaconsultarCtasCtes.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecrespuestaconsultarCtasCtes.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first observation of the
                                        ' account-list reply.
                                        oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCtes.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            ' Any other first segment is a property of the reply. nIndice is
                            ' ignored.
                            Case Else

                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaconsultarCtasCtes, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                Else

                    Try
                        Select Case strpropiedad
                            ' Production side of the account list, with the same paths and
                            ' indexing as the Test side.
                            Case "arrayInfosCtaCte".ToUpper(), "ctacte".ToUpper()

                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealrespuestaconsultarCtasCtes.arrayInfosCtaCte Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCtes.arrayInfosCtaCte.Length).ToString()
                                        End If
                                    Case "idFacturaCredito".ToUpper()
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 2 reads the named field from the
                                        ' idFacturaCredito of the third production account.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCtes.arrayInfosCtaCte(nIndice).idFacturaCredito, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                    Case "estadoctacte".ToUpper()
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCtaCteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo1, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCtes.arrayInfosCtaCte(nIndice).estadoCtaCte, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                    Case Else
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.InfoCtaCteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the named field of the first
                                        ' production account row.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCtes.arrayInfosCtaCte(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select

                            Case "arrayObservaciones".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealrespuestaconsultarCtasCtes.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealrespuestaconsultarCtasCtes.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCtes.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaconsultarCtasCtes, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' Reference lists use a single segment. It is either ITEMCANTIDAD for the row count or
            ' the field name of row nIndice. Later segments are not read.
            Case "fecconsultarTiposAjustesOperacion".ToUpper()
                ' Modo picks which stored list is read, so a list fetched in one mode is not
                ' visible after switching Modo.
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                ' A reply that was never received counts as "0".
                                If (Me.xfecRespuestaconsultarTiposAjustesOperacion Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    ' Here the Nothing test is on the reply, not on its array. A
                                    ' stored reply whose arrayCodigoDescripcion is Nothing throws
                                    ' on Length and ends as 199, unlike the counts in the branches
                                    ' above, which test the array.
                                    rspropiedad = (Me.xfecRespuestaconsultarTiposAjustesOperacion.arrayCodigoDescripcion.Length).ToString
                                End If

                            Case Else

                                ' Rows of every code-and-description list share
                                ' CodigoDescripcionType, so the same field names work for
                                ' adjustments, cancellation forms and rejection reasons.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Example: nIndice 0 reads the first entry of the adjustment list.
                                ' nIndice must be below the ITEMCANTIDAD result.
                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaconsultarTiposAjustesOperacion.arrayCodigoDescripcion(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                Else
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                ' The production counterpart of the count: "0" when no production
                                ' reply is stored.
                                If (Me.xfecRealRespuestaconsultarTiposAjustesOperacion Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    ' The same rule holds in production: a stored reply with a
                                    ' Nothing array ends as 199 on this count.
                                    rspropiedad = (Me.xfecRealRespuestaconsultarTiposAjustesOperacion.arrayCodigoDescripcion.Length).ToString
                                End If

                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaconsultarTiposAjustesOperacion.arrayCodigoDescripcion(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' The same single-segment shape as the adjustment list, read from the
            ' cancellation-form reply.
            Case "fecconsultarTiposFormasCancelacion".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                If (Me.xfecRespuestaConsultarTipoFormaCancelacion Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    ' Example: a stored list of 6 entries returns "6".
                                    rspropiedad = (Me.xfecRespuestaConsultarTipoFormaCancelacion.arrayCodigoDescripcion.Length).ToString
                                End If

                            Case Else

                                Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' The rows are CodigoDescripcionType, so a field name that reads
                                ' the adjustment list reads this one as well.
                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarTipoFormaCancelacion.arrayCodigoDescripcion(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                If (Me.xfecRealRespuestaConsultarTipoFormaCancelacion Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    rspropiedad = (Me.xfecRealRespuestaConsultarTipoFormaCancelacion.arrayCodigoDescripcion.Length).ToString
                                End If

                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Example: nIndice 5 reads the sixth entry of the production
                                ' cancellation-form list.
                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarTipoFormaCancelacion.arrayCodigoDescripcion(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If



            ' The same single-segment shape again, read from the rejection-reason reply.
            Case "fecconsultarTiposMotivosRechazo".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                If (Me.xfecRespuestaconsultarTiposMotivosRechazo Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    rspropiedad = (Me.xfecRespuestaconsultarTiposMotivosRechazo.arrayCodigoDescripcion.Length).ToString
                                End If

                            Case Else

                                Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Example: nIndice 3 reads the fourth entry of the
                                ' rejection-reason list.
                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaconsultarTiposMotivosRechazo.arrayCodigoDescripcion(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                If (Me.xfecRealRespuestaconsultarTiposMotivosRechazo Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    rspropiedad = (Me.xfecRealRespuestaconsultarTiposMotivosRechazo.arrayCodigoDescripcion.Length).ToString
                                End If

                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Example: nIndice 0 reads the first entry of the production
                                ' rejection-reason list.
                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaconsultarTiposMotivosRechazo.arrayCodigoDescripcion(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                End If


            ' The same shape as the lists above, but rows are TipoRetencionType and the array is
            ' arrayTiposRetenciones, so the field names differ.
            Case "fecconsultarTiposRetenciones".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                If (Me.xfecRespuestaConsultarTiposRetenciones Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    rspropiedad = (Me.xfecRespuestaConsultarTiposRetenciones.arrayTiposRetenciones.Length).ToString
                                End If

                            Case Else
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.TipoRetencionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Example: nIndice 0 reads the first row of arrayTiposRetenciones.
                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarTiposRetenciones.arrayTiposRetenciones(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "itemcantidad".ToUpper()
                                If (Me.xfecRealRespuestaConsultarTiposRetenciones Is Nothing) Then
                                    rspropiedad = "0"
                                Else
                                    rspropiedad = (Me.xfecRealRespuestaConsultarTiposRetenciones.arrayTiposRetenciones.Length).ToString
                                End If

                            Case Else
                                Dim t As Type = GetType(WSAFIPFE.afipFEC.TipoRetencionType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' Example: nIndice 2 reads the third production row of
                                ' arrayTiposRetenciones.
                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarTiposRetenciones.arrayTiposRetenciones(nIndice), Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' Reads the stored ConsultarCuentasEnAgtDptoCltvReturnType reply:
            ' xfecRespuestaConsultarCuentasComitente in Test mode and
            ' xfecRealRespuestaConsultarCuentasComitente otherwise.
            Case "fecconsultarCtaCteComitente".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            ' Both names read arrayCuentasEnAgente. The row is nIndice, and the
                            ' field is the second segment.
                            Case "arrayCtasComitente".ToUpper(), "CuentasEnAgente".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaConsultarCuentasComitente.arrayCuentasEnAgente Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: two rows in arrayCuentasEnAgente return
                                            ' "2".
                                            rspropiedad = (Me.xfecRespuestaConsultarCuentasComitente.arrayCuentasEnAgente.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CuentaEnAgenteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarCuentasComitente.arrayCuentasEnAgente(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            ' Here the array name is singular, ARRAYOBSERVACION, with
                            ' OBSERVACIONES as its alias. ARRAYOBSERVACIONES does not match and is
                            ' looked up as a reply property.
                            Case "arrayObservacion".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaConsultarCuentasComitente.arrayObservacion Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRespuestaConsultarCuentasComitente.arrayObservacion.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first entry of
                                        ' arrayObservacion.
                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarCuentasComitente.arrayObservacion(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarCuentasEnAgtDptoCltvReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarCuentasComitente, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else

                    Try
                        Select Case strpropiedad
                            ' Production account list, read from arrayCuentasEnAgente with nIndice
                            ' as the row.
                            Case "arrayCtasComitente".ToUpper(), "CuentasEnAgente".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaConsultarCuentasComitente.arrayCuentasEnAgente Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaConsultarCuentasComitente.arrayCuentasEnAgente.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CuentaEnAgenteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarCuentasComitente.arrayCuentasEnAgente(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            ' The production observations use the singular array name, as in the
                            ' Test tree.
                            Case "arrayObservacion".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaConsultarCuentasComitente.arrayObservacion Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaConsultarCuentasComitente.arrayObservacion.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarCuentasComitente.arrayObservacion(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarCuentasEnAgtDptoCltvReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarCuentasComitente, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' State history of an account. "arrayHistorialEstados.<field>" reads row nIndice,
            ' IDCTACTE returns the account id as text, and any other name is read from the reply.
            Case "fecconsultarHistorialEstadosCtaCte".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "arrayHistorialEstados".ToUpper()
                                ' The second segment is either ITEMCANTIDAD for the history length
                                ' or a field of history row nIndice.
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaConsultarHistorialCtaCte.arrayHistorialEstados Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: a history holding 3 rows returns "3".
                                            rspropiedad = (Me.xfecRespuestaConsultarHistorialCtaCte.arrayHistorialEstados.Length).ToString
                                        End If
                                    Case Else


                                        ' Account history rows are EstadoCtaCteType, the same type
                                        ' as estadoCtaCte under the account queries.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCtaCteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarHistorialCtaCte.arrayHistorialEstados(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select

                            ' idCtaCte.Item is read whole and turned into text, so any second
                            ' segment is ignored. A Nothing idCtaCte or Item ends as error 199.
                            Case "idctacte".ToUpper()
                                Select Case strCampo
                                    Case Else
                                        Dim r As Object
                                        ' Item is taken as an Object and converted with its own
                                        ' ToString, so the text depends on the runtime type of the
                                        ' object in Item.
                                        r = Me.xfecRespuestaConsultarHistorialCtaCte.idCtaCte.Item
                                        rspropiedad = r.ToString()

                                End Select

                            Case Else
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.consultarHistorialEstadosCtaCteReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarHistorialCtaCte, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "arrayHistorialEstados".ToUpper()
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaConsultarHistorialCtaCte.arrayHistorialEstados Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaConsultarHistorialCtaCte.arrayHistorialEstados.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCtaCteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first row of the production
                                        ' history.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarHistorialCtaCte.arrayHistorialEstados(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()
                                End Select

                            Case "idctacte".ToUpper()
                                Select Case strCampo
                                    Case Else
                                        ' Same result as the Test side, read without a temporary
                                        ' variable.
                                        rspropiedad = Me.xfecRealRespuestaConsultarHistorialCtaCte.idCtaCte.Item.ToString()

                                End Select

                            Case Else
                                Dim t As Type = GetType(WSAFIPFE.afipFEC.consultarHistorialEstadosCtaCteReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarHistorialCtaCte, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' Two names share this reply. Only its observations and its direct properties can be
            ' read.
            Case "fecconsultarObligacion".ToUpper(), "fecconsultarObligadorecepcion".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            ' Only the singular ARRAYOBSERVACION and OBSERVACIONES reach the
                            ' observation rows. ARRAYOBSERVACIONES goes to the reply-property
                            ' lookup.
                            Case "arrayObservacion".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaconsultarObligadoRecepcion.arrayObservacion Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRespuestaconsultarObligadoRecepcion.arrayObservacion.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 1 reads the second observation of the
                                        ' stored reply.
                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaconsultarObligadoRecepcion.arrayObservacion(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                ' Reply fields are resolved on
                                ' consultarObligadoRecepcionReturnType, with the first segment as
                                ' the name.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.consultarObligadoRecepcionReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaconsultarObligadoRecepcion, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "arrayObservacion".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaconsultarObligadoRecepcion.arrayObservacion Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaconsultarObligadoRecepcion.arrayObservacion.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaconsultarObligadoRecepcion.arrayObservacion(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.consultarObligadoRecepcionReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaconsultarObligadoRecepcion, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' Every path here is a single property of the reply. nIndice and all later segments
            ' are ignored.
            Case "fecconsultarMontoObligadoRecepcion".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case Else

                                ' The name is resolved on
                                ' ConsultarMontoObligadoRecepcionReturnType. A name that type does
                                ' not declare ends as 199.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarMontoObligadoRecepcionReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                ' No stored reply means no target for GetValue, so a read before
                                ' the query has run ends as 199.
                                oValorPropiedad = pi.GetValue(Me.xfecrespuestaConsultarMontoObligadoRecepcion, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarMontoObligadoRecepcionReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealrespuestaConsultarMontoObligadoRecepcion, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' "arrayFacturasAgtDptoCltv.<field>" reads row nIndice,
            ' "arrayFacturasAgtDptoCltv.itemcantidad" counts the rows, and any other name is read
            ' from the reply.
            Case "fecConsultarFacturasAgtDptoCltv".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "arrayFacturasAgtDptoCltv".ToUpper()
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaConsultarFacturasAgtDptoCltvReturnType.arrayFacturasAgtDptoCltv Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: a reply holding 5 rows returns "5".
                                            rspropiedad = (Me.xfecRespuestaConsultarFacturasAgtDptoCltvReturnType.arrayFacturasAgtDptoCltv.Length).ToString
                                        End If
                                    Case Else


                                        ' FacturaInformadaAgtDptoCltvType is the row type, and the
                                        ' second segment names its field.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.FacturaInformadaAgtDptoCltvType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 4 reads the fifth row.
                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarFacturasAgtDptoCltvReturnType.arrayFacturasAgtDptoCltv(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            Case Else
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarFacturasAgtDptoCltvReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarFacturasAgtDptoCltvReturnType, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                Else

                    Try
                        Select Case strpropiedad
                            Case "arrayFacturasAgtDptoCltv".ToUpper()
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType.arrayFacturasAgtDptoCltv Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType.arrayFacturasAgtDptoCltv.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.FacturaInformadaAgtDptoCltvType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first production row of
                                        ' arrayFacturasAgtDptoCltv.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType.arrayFacturasAgtDptoCltv(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            Case Else
                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarFacturasAgtDptoCltvReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' All these operations store into one reply field, so a read after any of them returns
            ' the result of the last operation run. IDCTACTE returns the whole idCtaCte.Item as
            ' text; any other single segment is a reply property.
            Case "fecAceptarCtaCte".ToUpper(), "fecInformarCancelacionTotalFECred".ToUpper(), "fecRechazoaCte".ToUpper(), "fecAceptarCtaCte".ToUpper(), "fecAceptarFeCred".ToUpper(), "fecinformarFacturaAgtDptoCltv".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            ' IDCTACTE skips reflection and reads idCtaCte.Item directly. The
                            ' second segment is not read.
                            Case "idctacte".ToUpper()
                                Dim r As Object
                                ' A Nothing idCtaCte or a Nothing Item throws
                                ' NullReferenceException, which the Catch below turns into 199.
                                r = Me.xfecRespuestaOperacionFeCred.idCtaCte.Item
                                rspropiedad = r.ToString()
                            Case Else

                                ' Any other name is resolved on OperacionFECredReturnType. nIndice
                                ' plays no part in this method.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.OperacionFECredReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaOperacionFeCred, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else

                    Try
                        Select Case strpropiedad
                            Case "idctacte".ToUpper()
                                ' The production read of the same id, done in one expression.
                                rspropiedad = Me.xfecRealRespuestaOperacionFeCred.idCtaCte.Item.ToString()
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.OperacionFECredReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaOperacionFeCred, Nothing)
                                rspropiedad = oValorPropiedad.ToString()

                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If

            ' Reading a rejected note: observations by nIndice, "idcomprobante.<field>" for the
            ' note id, or a direct reply property. The path accepts ARRAYOBSERVACION, while the
            ' array read is arrayObservaciones.
            Case "fecrechazarNotaDC".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "arrayObservacion".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaRechazarNotaDC.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: a stored reply with 2 observations returns
                                            ' "2".
                                            rspropiedad = (Me.xfecRespuestaRechazarNotaDC.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaRechazarNotaDC.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            ' The id is a single object, so the second segment names its field and
                            ' nIndice is ignored.
                            Case "idcomprobante".ToUpper()
                                Select Case strCampo
                                    Case Else
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' A stored reply with no idComprobante makes GetValue
                                        ' throw TargetException, so the call ends as 199.
                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaRechazarNotaDC.idComprobante, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            Case Else
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.RechazarNotaDCReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaRechazarNotaDC, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                Else
                    Try
                        Select Case strpropiedad
                            Case "arrayObservacion".ToUpper(), "observaciones".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaRechazarNotaDC.arrayObservaciones Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaRechazarNotaDC.arrayObservaciones.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first observation of the
                                        ' production reply.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaRechazarNotaDC.arrayObservaciones(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            Case "idcomprobante".ToUpper()
                                Select Case strCampo
                                    Case Else
                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaRechazarNotaDC.idComprobante, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select

                            Case Else
                                Dim t As Type = GetType(WSAFIPFE.afipFEC.RechazarNotaDCReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaRechazarNotaDC, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If


            ' Delivery-note ids are read as "arrayIdsRemitos.<field>" or "remitos.<field>", with
            ' nIndice picking the row. Each row is an IdComprobanteType.
            Case "fecObtenerRemito".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then
                    Try
                        Select Case strpropiedad
                            Case "arrayIdsRemitos".ToUpper(), "remitos".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaObtenerRemito.arrayIdsRemitos Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: three ids return "3", and rows are then
                                            ' read with nIndice 0 to 2.
                                            rspropiedad = (Me.xfecRespuestaObtenerRemito.arrayIdsRemitos.Length).ToString
                                        End If
                                    Case Else


                                        ' Each row is an IdComprobanteType, so the field names
                                        ' that read idComprobante elsewhere in this function also
                                        ' read a delivery-note id.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaObtenerRemito.arrayIdsRemitos(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                ' Any other first segment is resolved on ObtenerRemitosReturnType.
                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ObtenerRemitosReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaObtenerRemito, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "arrayIdsRemitos".ToUpper(), "remitos".ToUpper()
                                '// llenar propiedades
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaObtenerRemito.arrayIdsRemitos Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaObtenerRemito.arrayIdsRemitos.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 1 reads the named field of the second
                                        ' production delivery-note id.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaObtenerRemito.arrayIdsRemitos(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ObtenerRemitosReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaObtenerRemito, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If

            ' State history of a voucher. "arrayHistorialEstados.<field>" reads row nIndice,
            ' "idComprobante.<field>" reads the voucher id, and any other name is read from the
            ' reply.
            Case "fecConsultarHistorialEstadosComprobante".ToUpper()
                If (Me.Modo = modoFiscal.Test) Then

                    Try
                        Select Case strpropiedad
                            Case "arrayHistorialEstados".ToUpper()
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRespuestaConsultarHistorialEstadosComprobante.arrayHistorialEstados Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            ' Example: a reply with 4 history rows returns "4".
                                            rspropiedad = (Me.xfecRespuestaConsultarHistorialEstadosComprobante.arrayHistorialEstados.Length).ToString
                                        End If
                                    Case Else


                                        ' Voucher history rows are EstadoCmpType, the voucher
                                        ' state type. The account history uses EstadoCtaCteType
                                        ' instead.
                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.EstadoCmpType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarHistorialEstadosComprobante.arrayHistorialEstados(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            ' The voucher id is a single object, so nIndice is ignored.
                            Case "idComprobante".ToUpper()
                                ' A Select holding only Case Else: the second segment is the field
                                ' read from idComprobante.
                                Select Case strCampo
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFEC.FECTest.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarHistorialEstadosComprobante.idComprobante, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFEC.FECTest.ConsultarHistorialEstadosComprobanteReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRespuestaConsultarHistorialEstadosComprobante, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try
                Else
                    Try
                        Select Case strpropiedad
                            Case "arrayHistorialEstados".ToUpper()
                                Select Case strCampo
                                    Case "itemcantidad".ToUpper()
                                        If (Me.xfecRealRespuestaConsultarHistorialEstadosComprobante.arrayHistorialEstados Is Nothing) Then
                                            rspropiedad = "0"
                                        Else
                                            rspropiedad = (Me.xfecRealRespuestaConsultarHistorialEstadosComprobante.arrayHistorialEstados.Length).ToString
                                        End If
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.EstadoCmpType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' Example: nIndice 0 reads the first row of the production
                                        ' history.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarHistorialEstadosComprobante.arrayHistorialEstados(nIndice), Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case "idComprobante".ToUpper()
                                Select Case strCampo
                                    Case Else


                                        Dim t As Type = GetType(WSAFIPFE.afipFEC.IdComprobanteType)
                                        Dim pi As PropertyInfo
                                        pi = t.GetProperty(strCampo, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                        ' A production reply without idComprobante ends as 199
                                        ' through the same missing-target rule as the Test side.
                                        oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarHistorialEstadosComprobante.idComprobante, Nothing)
                                        rspropiedad = oValorPropiedad.ToString()

                                End Select
                            Case Else

                                Dim t As Type = GetType(WSAFIPFE.afipFEC.ConsultarHistorialEstadosComprobanteReturnType)
                                Dim pi As PropertyInfo
                                pi = t.GetProperty(strpropiedad, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.IgnoreCase)

                                oValorPropiedad = pi.GetValue(Me.xfecRealRespuestaConsultarHistorialEstadosComprobante, Nothing)
                                rspropiedad = oValorPropiedad.ToString()
                        End Select
                    Catch ex As Exception
                        Me.iUltimoNumeroError = 199
                        Me.strUltimoMensajeError = ex.Message + " error propiedad" + strpropiedad + strCampo + strCampo1 + strCampo2 + nIndice.ToString
                        lRetorno = False
                    End Try

                End If

        End Select


        ' "" when no branch set a value. That covers a method name not listed above, any failure
        ' caught as error 199, and a transfer read with no transfer data.
        Return rspropiedad
    End Function

End Class
