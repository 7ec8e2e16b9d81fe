Option Strict Off
Option Explicit On

Imports System.Security.cryptography.X509Certificates

Imports System.ServiceModel
Imports System.net
Imports WSAFIPFE.Newtonsoft
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient


Imports WSAFIPFE.com.afip.wswhomo
Imports WSAFIPFE.WSParametrosFEv1Test
Imports WSAFIPFE.lspAFIPTest

Imports WSAFIPFE.com.afip.wswhomo.padron
Imports WSAFIPFE.com.afip.wsw.wscdc


Partial Public Class Factura

    ''' <summary>
    ''' Reads one value from the reply kept from the last call of the method named in cMetodo and
    ''' returns it as text. cTexto is a dotted path of up to four names. nIndice picks the element,
    ''' counting from zero, when the path goes through a list. A read that fails returns an empty
    ''' string and leaves code 199 and a message in iUltimoNumeroError and strUltimoMensajeError. A
    ''' method name that matches no Case, or a mode with no branch for that method, also returns an
    ''' empty string, but it leaves both error fields as they were. A code left over from an earlier
    ''' call can therefore still be there.
    ''' </summary>
    Function lspLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim bRetorno As Boolean
        Dim cRetorno As String
        ' The four levels start as empty strings, not Nothing, so a short path leaves the deeper
        ' levels empty and the error message can concatenate all four without a null check.
        Dim cNivel1 As String = ""
        Dim cNivel2 As String = ""
        Dim cNivel3 As String = ""
        Dim cNivel4 As String = ""
        ' Holds the property found by reflection for the segment being read. It is reassigned in
        ' each branch and is Nothing when the type has no public instance property with that name.
        Dim pp As Reflection.PropertyInfo
        ' Typed as Object so that a property of any type, whether text, number, date or flag, can
        ' pass through the same ToString step before it is returned.
        Dim oValor As Object
        ' The path and the method name are both uppercased. Every Case below is a literal passed
        ' through ToUpper, so the comparison matches whatever case the caller used. Only the path
        ' is trimmed, so spaces around cMetodo leave it matching no Case. If either argument is
        ' Nothing, this line throws outside every Try, and the exception reaches the caller
        ' instead of being recorded as code 199.
        cTexto = cTexto.Trim.ToUpper
        ' Set before the method Select, so an unmatched method name, an unmatched list name or a
        ' mode with no branch all return an empty string rather than Nothing.
        cRetorno = ""
        ' The Case literals call ToUpper at run time under the same thread culture as this call,
        ' so both sides of each comparison are converted the same way.
        cMetodo = cMetodo.ToUpper
        ' Position of the next dot in what remains of the path, or -1 once no dot is left.
        Dim nPos As Integer
        bRetorno = True
        ' The four blocks below each peel one segment off the front of the path. For
        ' "datosliquidacion.frigorifico.x" the levels become DATOSLIQUIDACION, FRIGORIFICO, X and
        ' an empty fourth level. Missing levels stay empty, and an empty path leaves all four
        ' empty. A leading dot makes the first level empty. Text after a fourth dot stays in
        ' cTexto but is never read, so "a.b.c.d.e" behaves like "a.b.c.d".
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            ' Text before the dot becomes this level. For "DTE.ITEMCANTIDAD", nPos is 3 and
            ' cNivel1 becomes "DTE".
            cNivel1 = cTexto.Substring(0, nPos)
            ' Drops the segment and its dot, so the next block starts at the following segment.
            ' "DTE.ITEMCANTIDAD" leaves "ITEMCANTIDAD".
            cTexto = cTexto.Substring(nPos + 1)
        Else
            ' With no dot left, the whole remainder is the last segment.
            cNivel1 = cTexto
            ' An empty cTexto makes every later IndexOf return -1, so each deeper level is set to
            ' an empty string.
            cTexto = ""
        End If
        ' Second segment, taken with the same peel applied to what the first block left.
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            ' For "DATOSLIQUIDACION.FRIGORIFICO.X" the remainder here is "FRIGORIFICO.X". cNivel2
            ' becomes "FRIGORIFICO" and "X" is left for the next block.
            cNivel2 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cNivel2 = cTexto
            cTexto = ""
        End If

        ' Third segment. Among the readers below, only the frigorifico and granja branches look up
        ' a property by cNivel3. Elsewhere it appears only in the error message.
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cNivel3 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cNivel3 = cTexto
            cTexto = ""
        End If

        ' Fourth segment. No branch below selects on cNivel4. Its only use is in the text of the
        ' error message.
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cNivel4 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cNivel4 = cTexto
            cTexto = ""
        End If
        ' Which reply is read depends only on Modo at the moment of this call. Test mode reads the
        ' xlsp...Respuesta fields with lspAFIPTest types. The other mode reads the
        ' xlspRespuestaReal... fields with lspAFIP types. Changing Modo between the web service
        ' call and this read switches to the other stored reply.
        Select Case cMetodo
            ' Participant characters. The stored reply holds three lists, and the first path
            ' segment chooses which of them is read.
            Case "lspConsultarCaracteresParticipante".ToUpper
                ' Only test mode is handled for this method. In any other mode the result is empty
                ' and the error fields are left untouched.
                If Modo = modoFiscal.Test Then

                    ' A single Try covers the whole test branch, so any reflection, indexing or
                    ' null failure in the nested Selects reaches the same handler.
                    Try
                        ' Shared by the three count branches of this method. Only one of them runs
                        ' per call.
                        Dim nCant As Integer
                        ' Paths for this method have the form list.itemcantidad or list.field. The
                        ' lists are caracter, caracterAvicola and caracterPorcino. A single name
                        ' reads a field of the reply itself.
                        Select Case cNivel1
                            ' "caracter.itemcantidad" gives the size of this list. "caracter.x"
                            ' with nIndice 1 reads property x of its second element.
                            Case "caracter".ToUpper
                                ' The second segment is either the reserved count keyword or a
                                ' property name of the element type.
                                Select Case cNivel2
                                    ' ITEMCANTIDAD is tested before the property lookup, so it
                                    ' always means the element count and can never reach a
                                    ' property with that name.
                                    Case "itemcantidad".ToUpper
                                        ' The guard here is on the list, not on the reply. A
                                        ' missing list counts as 0 items. A reply that is itself
                                        ' Nothing throws on the member access and is recorded as
                                        ' code 199.
                                        If xlspRespuestaConsultaCaracteresParticipante.caracter Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            ' The count bounds nIndice. A list of 3 returns "3",
                                            ' and the valid indexes for field reads are 0, 1 and
                                            ' 2.
                                            nCant = xlspRespuestaConsultaCaracteresParticipante.caracter.Length
                                            ' An empty array also gives "0", so a caller cannot
                                            ' tell an empty list from a missing one through this
                                            ' value.
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        ' GetProperty with IgnoreCase matches the uppercased
                                        ' segment to the property whatever its original spelling.
                                        ' For an unknown name GetProperty returns Nothing, and the
                                        ' GetValue call on the next line then throws. A misspelt
                                        ' field therefore ends in the catch as code 199 rather
                                        ' than returning an empty value. GetValue also needs the
                                        ' target to be an instance of the type the property was
                                        ' taken from. A mismatch throws TargetException, which is
                                        ' recorded the same way.
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts from zero. A negative index, or one equal
                                        ' to or past the list length, throws
                                        ' IndexOutOfRangeException and is recorded as code 199. A
                                        ' property whose value is Nothing also fails, on ToString.
                                        ' The caller gets an empty string either way, and only the
                                        ' message tells a bad path from an absent value.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCaracteresParticipante.caracter(nIndice), Nothing)
                                        ' ToString formats with the current thread culture.
                                        ' Decimal and date values therefore come back with that
                                        ' culture's separators and layout, and booleans come back
                                        ' as True or False.
                                        cRetorno = oValor.ToString
                                End Select

                            ' Same shape as caracter but over the caracterAvicola list. nIndice
                            ' counts within this list only, so index 0 here is a different element
                            ' from index 0 under caracter.
                            Case "caracterAvicola".ToUpper
                                ' The count keyword and the field lookup follow the caracter
                                ' branch exactly. Only the array that is read changes.
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' As in caracter, the guard is on this list, so a reply
                                        ' with no caracterAvicola list gives "0".
                                        If xlspRespuestaConsultaCaracteresParticipante.caracterAvicola Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            nCant = xlspRespuestaConsultaCaracteresParticipante.caracterAvicola.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        ' Field names are matched on the same CodigoDescripcion
                                        ' type used for caracter, so the same names work for all
                                        ' three lists.
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice is applied to caracterAvicola. A count taken
                                        ' from caracter does not bound it.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCaracteresParticipante.caracterAvicola(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Same shape again for caracterPorcino, with its own count and its own
                            ' zero-based index.
                            Case "caracterPorcino".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The guard is on caracterPorcino itself, so a reply that
                                        ' lacks only this list still gives "0".
                                        If xlspRespuestaConsultaCaracteresParticipante.caracterPorcino Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            nCant = xlspRespuestaConsultaCaracteresParticipante.caracterPorcino.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The index is taken within caracterPorcino. For a list of
                                        ' 2, nIndice 0 and 1 are valid.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCaracteresParticipante.caracterPorcino(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case Else
                                ' Any first segment other than the three list names is read as a
                                ' property of the reply object, without nIndice. This is how
                                ' scalar fields of the reply are reached with a one-segment path.
                                pp = GetType(lspAFIPTest.ConsultarCaracteresParticipanteRespuesta).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The reply object itself is the GetValue target. If no reply is
                                ' stored it is Nothing, GetValue throws TargetException, and the
                                ' failure is recorded as code 199.
                                oValor = pp.GetValue(xlspRespuestaConsultaCaracteresParticipante, Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        ' Every read failure in this method uses 199. Only the exception text at
                        ' the start of the message tells the causes apart.
                        iUltimoNumeroError = 199
                        ' The uppercased segments are appended straight after "error propiedad"
                        ' with no separator, followed by the index. For path "gasto.codigo" and
                        ' nIndice 3 the message ends in " error propiedadGASTOCODIGO3". Empty
                        ' levels add nothing.
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    cRetorno = ""
                    bRetorno = False
                End If
            ' Poultry concepts. Only the concepto list of xlsprespuestaConceptosAvicola is read,
            ' and only in test mode.
            Case "lspConsultarConceptoAvicola".ToUpper
                ' Only test mode is read for this method. Other modes give an empty result with no
                ' error recorded.
                If Modo = modoFiscal.Test Then

                    Try
                        ' Only the first segment drives this reader. cNivel2 and deeper are not
                        ' consulted, so a field name followed by more segments reads the same as
                        ' the field name alone.
                        Select Case cNivel1
                            ' Here the list is addressed at the first level, so the path is
                            ' "itemcantidad" or a bare field name, with no list name in front.
                            Case "itemcantidad".ToUpper
                                ' The count guard checks only the concepto list. If the reply
                                ' object itself is Nothing, the member access throws and the
                                ' failure is recorded as code 199.
                                If xlsprespuestaConceptosAvicola.concepto Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    ' Length is an Integer assigned straight to a String. Option
                                    ' Strict Off lets VB convert it implicitly, giving the same
                                    ' digits as the ToString used in the other count branches.
                                    cRetorno = xlsprespuestaConceptosAvicola.concepto.Length

                                End If
                            Case Else
                                ' The property is taken from the element type
                                ' TipoConceptoAvicolaRespuesta and read from concepto(nIndice).
                                ' nIndice 2 reads the third concepto.
                                pp = GetType(lspAFIPTest.TipoConceptoAvicolaRespuesta).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The element is indexed before GetValue runs, so a Nothing
                                ' concepto list throws NullReferenceException here, which is also
                                ' recorded as code 199.
                                oValor = pp.GetValue(xlsprespuestaConceptosAvicola.concepto(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        ' The code and message follow the pattern shared by every reader in this
                        ' function. Here the deeper levels are usually empty, so the message ends
                        ' in the first segment and the index.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    cRetorno = ""
                    bRetorno = False
                End If
            ' Provinces are read in both modes. The path is "itemcantidad" or a field name of the
            ' CodigoDescripcion element, at the first level.
            Case "lspConsultarProvincia".ToUpper
                ' Test mode reads xlspRespuestaconsultarProvincia. The Else branch reads
                ' xlspRespuestaRealconsultarProvincia, and neither branch falls back to the other.
                If Modo = modoFiscal.Test Then

                    Try
                        ' Only cNivel1 is examined. "itemcantidad" is reserved and every other
                        ' name is a field lookup, so the list name must not appear in the path.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' Here 0 means no reply is stored for the current mode. With a
                                ' reply present but a Nothing provincia list, Length throws and
                                ' the failure is recorded as code 199.
                                If xlspRespuestaconsultarProvincia Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    ' With 5 provinces this returns "5", and nIndice values 0 to 4
                                    ' are then valid for field reads.
                                    nCant = xlspRespuestaconsultarProvincia.provincia.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                ' The property is looked up on the test-proxy CodigoDescripcion,
                                ' the same element type used by the other test catalogs in this
                                ' function.
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' Reads the named field of provincia(nIndice). The count from
                                ' "itemcantidad" gives the exclusive upper bound for nIndice.
                                oValor = pp.GetValue(xlspRespuestaconsultarProvincia.provincia(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    ' This branch mirrors the test one but reads the xlspRespuestaReal... field
                    ' and takes properties from the lspAFIP types. The test and production proxies
                    ' are distinct types, so a property taken from one cannot read an instance of
                    ' the other without a TargetException.
                    Try
                        ' Production reader with the same one-level path rules as the test branch
                        ' above.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' The production count tests xlspRespuestaRealconsultarProvincia,
                                ' so a province reply obtained in test mode is not seen here.
                                If xlspRespuestaRealconsultarProvincia Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    ' Reached only when a production reply exists. A reply whose
                                    ' provincia list is Nothing throws here and is recorded as
                                    ' code 199.
                                    nCant = xlspRespuestaRealconsultarProvincia.provincia.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The bounds for nIndice come from the production count, which can
                                ' differ from a count read earlier in test mode.
                                oValor = pp.GetValue(xlspRespuestaRealconsultarProvincia.provincia(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If

            ' Localities follow the province layout: a one-level path, both modes, and a count
            ' guard on the reply object rather than on the localidad list.
            Case "lspConsultarLocalidad".ToUpper
                ' Test mode reads xlspRespuestaConsultarLocalidad. The Else branch reads
                ' xlspRespuestaRealConsultarLocalidad.
                If Modo = modoFiscal.Test Then
                    Try
                        ' Only cNivel1 is examined, so the list name must not be written in the
                        ' path. "localidad.x" looks for a property named LOCALIDAD on the element
                        ' type.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' "0" stands only for a missing reply. A reply whose localidad
                                ' list is Nothing makes Length throw, which is recorded as code
                                ' 199.
                                If xlspRespuestaConsultarLocalidad Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaConsultarLocalidad.localidad.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' Reads the field from localidad(nIndice). A stored reply with 3
                                ' localities accepts nIndice 0, 1 and 2.
                                oValor = pp.GetValue(xlspRespuestaConsultarLocalidad.localidad(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    Try
                        ' Same one-level path rules as the test branch. Only the stored field and
                        ' the proxy type differ.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' The production guard looks at
                                ' xlspRespuestaRealConsultarLocalidad. The test-mode reply is
                                ' never consulted from this branch.
                                If xlspRespuestaRealConsultarLocalidad Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    ' Count of the production localidad list. It bounds nIndice
                                    ' for the field read below.
                                    nCant = xlspRespuestaRealConsultarLocalidad.localidad.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The element comes from the production reply. The test-mode list
                                ' is not consulted even if it holds more entries.
                                oValor = pp.GetValue(xlspRespuestaRealConsultarLocalidad.localidad(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                End If

            ' Operations use the same one-level layout: "itemcantidad" or a CodigoDescripcion
            ' field of operacion(nIndice).
            Case "lspConsultarOperacion".ToUpper
                ' Test mode reads xlspRespuestaConsultarOperacion. The Else branch reads
                ' xlspRespuestaRealConsultarOperacion.
                If Modo = modoFiscal.Test Then
                    Try
                        ' Only the first segment is used. "itemcantidad" is the one reserved word,
                        ' and any other name is taken as a field of the element.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' The guard is on the reply, not on the operacion list. A missing
                                ' reply gives "0", and a present reply with no list gives code
                                ' 199.
                                If xlspRespuestaConsultarOperacion Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaConsultarOperacion.operacion.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' Field read from operacion(nIndice). An index equal to the count
                                ' throws and is recorded as code 199.
                                oValor = pp.GetValue(xlspRespuestaConsultarOperacion.operacion(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    Try
                        ' Same layout as the test branch: "itemcantidad" or a field name at the
                        ' first level.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' The count reads the production reply field. A reply stored while
                                ' Modo was Test is not visible here.
                                If xlspRespuestaRealConsultarOperacion Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaRealConsultarOperacion.operacion.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' Element taken from the production operacion list, with the
                                ' property found on lspAFIP.CodigoDescripcion.
                                oValor = pp.GetValue(xlspRespuestaRealConsultarOperacion.operacion(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If
            ' Voucher types use the one-level layout over the tipoComprobante list.
            Case "lspConsultarTipoComprobante".ToUpper
                ' Test mode reads xlspRespuestaConsultaTipoComprobante. The Else branch reads its
                ' production counterpart.
                If Modo = modoFiscal.Test Then
                    Try
                        ' Only the first segment is used, with "itemcantidad" reserved for the
                        ' count.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' "0" here stands for a missing test reply only. A present reply
                                ' with a Nothing tipoComprobante list throws on Length.
                                If xlspRespuestaConsultaTipoComprobante Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaConsultaTipoComprobante.tipoComprobante.Length
                                    ' With 4 voucher types the count is "4", and nIndice 0 to 3
                                    ' are valid below.
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The field comes from tipoComprobante(nIndice). An index equal to
                                ' the count is already out of range.
                                oValor = pp.GetValue(xlspRespuestaConsultaTipoComprobante.tipoComprobante(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    Try
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' The production guard is on
                                ' xlspRespuestaRealConsultaTipoComprobante. The test reply is not
                                ' consulted from this branch.
                                If xlspRespuestaRealConsultaTipoComprobante Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaRealConsultaTipoComprobante.tipoComprobante.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The production element is read with the lspAFIP property. A
                                ' test-proxy property would not match this instance.
                                oValor = pp.GetValue(xlspRespuestaRealConsultaTipoComprobante.tipoComprobante(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If
            ' Settlement types use the one-level layout over the tipoLiquidacion list.
            Case "lspConsultarTipoLiquidacion".ToUpper
                ' Test mode reads xlspRespuestaConsultaTipoLiquidacion. The Else branch reads
                ' xlspRespuestaRealConsultaTipoLiquidacion.
                If Modo = modoFiscal.Test Then
                    Try
                        ' One-level layout. "itemcantidad" returns the count, and any other first
                        ' segment is a field of tipoLiquidacion(nIndice).
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' The guard is on the reply, so a reply with a Nothing
                                ' tipoLiquidacion list reaches Length and is recorded as code 199.
                                If xlspRespuestaConsultaTipoLiquidacion Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaConsultaTipoLiquidacion.tipoLiquidacion.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The field of one settlement type is read, chosen by nIndice
                                ' counting from zero.
                                oValor = pp.GetValue(xlspRespuestaConsultaTipoLiquidacion.tipoLiquidacion(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    Try
                        ' Production counterpart with the same one-level rules.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' 0 here means no production reply has been stored.
                                If xlspRespuestaRealConsultaTipoLiquidacion Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaRealConsultaTipoLiquidacion.tipoLiquidacion.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' An index past the production list length throws and is recorded
                                ' as code 199, leaving cRetorno empty.
                                oValor = pp.GetValue(xlspRespuestaRealConsultaTipoLiquidacion.tipoLiquidacion(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try


                End If
            ' One reply holds two lists. The first segment picks categoria or categoriaPorcina,
            ' and the second is "itemcantidad" or a field name.
            Case "lspConsultarCategoria".ToUpper
                ' Test mode reads xlspRespuestaConsultaCategoriasRespuesta, whose categoria and
                ' categoriaPorcina lists are both reached from here.
                If Modo = modoFiscal.Test Then
                    Try
                        ' There is no Case Else at this level. A first segment other than the
                        ' listed names matches nothing, the result is empty and no error is
                        ' recorded.
                        Select Case cNivel1
                            ' "categoria.itemcantidad" gives the count. "categoria.x" with nIndice
                            ' reads property x of one element.
                            Case "categoria".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The guard tests the reply, so 0 means no reply in this
                                        ' mode. With a reply present, a Nothing categoria list
                                        ' throws on Length.
                                        If xlspRespuestaConsultaCategoriasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            ' Counts categoria only. categoriaPorcina is counted
                                            ' separately under its own first segment.
                                            nCant = xlspRespuestaConsultaCategoriasRespuesta.categoria.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        ' The property name comes from cNivel2, since the first
                                        ' segment here holds the list name.
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts within categoria. With 6 entries, indexes
                                        ' 0 to 5 are valid.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCategoriasRespuesta.categoria(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Both spellings, with and without the s, select the same
                            ' categoriaPorcina list.
                            Case "categoriaPorcina".ToUpper, "categoriasPorcina".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' Same reply check as for categoria. With a reply present
                                        ' and categoriaPorcina Nothing, Length throws and gives
                                        ' code 199.
                                        If xlspRespuestaConsultaCategoriasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            ' Length of categoriaPorcina alone. It says nothing
                                            ' about the size of categoria.
                                            nCant = xlspRespuestaConsultaCategoriasRespuesta.categoriaPorcina.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts within categoriaPorcina, apart from the
                                        ' categoria list.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCategoriasRespuesta.categoriaPorcina(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    Try
                        ' Production counterpart: the same path layout and aliases, read from
                        ' xlspRespuestaRealConsultaCategoriasRespuesta.
                        Select Case cNivel1
                            ' Production categoria list, addressed as categoria.itemcantidad or
                            ' categoria.x.
                            Case "categoria".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaCategoriasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaCategoriasRespuesta.categoria.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaCategoriasRespuesta.categoria(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Same two aliases as in the test branch, both reading
                            ' categoriaPorcina of the production reply.
                            Case "categoriaPorcina".ToUpper, "categoriasPorcina".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaCategoriasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaCategoriasRespuesta.categoriaPorcina.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaCategoriasRespuesta.categoriaPorcina(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                End If
            ' Reasons use the one-level layout: "itemcantidad" or a CodigoDescripcion field of
            ' motivo(nIndice).
            Case "lspConsultarMotivo".ToUpper
                ' Test mode reads xlspRespuestaConsultaMotivosRespuesta. The Else branch reads
                ' xlspRespuestaRealConsultaMotivosRespuesta.
                If Modo = modoFiscal.Test Then
                    Try
                        ' One-level layout. The list name is not written in the path.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' "0" means no test reply is stored. A reply with a Nothing motivo
                                ' list throws on Length instead.
                                If xlspRespuestaConsultaMotivosRespuesta Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaConsultaMotivosRespuesta.motivo.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                ' The field of motivo(nIndice) is read. An index of -1 or of the
                                ' count is recorded as code 199.
                                oValor = pp.GetValue(xlspRespuestaConsultaMotivosRespuesta.motivo(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    Try
                        ' Production counterpart with the same one-level path rules.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' Production count. A missing real reply gives "0". A present
                                ' reply with a Nothing motivo list gives code 199.
                                If xlspRespuestaRealConsultaMotivosRespuesta Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaRealConsultaMotivosRespuesta.motivo.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                ' The element is taken from the production motivo list, with the
                                ' property found on lspAFIP.CodigoDescripcion.
                                oValor = pp.GetValue(xlspRespuestaRealConsultaMotivosRespuesta.motivo(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                End If
            ' Breeds hold two lists, raza and razaporcina, each addressed as list.itemcantidad or
            ' list.field.
            Case "lspConsultarRaza".ToUpper
                ' Test mode reads xlspRespuestaConsultaRazasRespuesta, which holds both the raza
                ' and razaPorcina lists.
                If Modo = modoFiscal.Test Then
                    Try
                        ' No Case Else here either. An unrecognised list name returns an empty
                        ' string and leaves the error fields untouched.
                        Select Case cNivel1
                            ' "raza.itemcantidad" or "raza.x". The list name sits in the first
                            ' segment and the field in the second.
                            Case "raza".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The guard tests the reply as a whole. A reply with no
                                        ' raza list still reaches Length and gives code 199.
                                        If xlspRespuestaConsultaRazasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaConsultaRazasRespuesta.raza.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        ' The property name is taken from the second segment,
                                        ' matched on the test CodigoDescripcion type.
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaConsultaRazasRespuesta.raza(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Only the single spelling "razaporcina" is accepted for the pig breed
                            ' list.
                            Case "razaporcina".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The guard tests the shared reply. A reply without
                                        ' razaPorcina throws on Length and gives code 199.
                                        If xlspRespuestaConsultaRazasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaConsultaRazasRespuesta.razaPorcina.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts within razaPorcina, apart from the raza
                                        ' list.
                                        oValor = pp.GetValue(xlspRespuestaConsultaRazasRespuesta.razaPorcina(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    ' Production counterpart reading xlspRespuestaRealConsultaRazasRespuesta with
                    ' the same two list names.
                    Try
                        Select Case cNivel1
                            ' Production raza list, read with lspAFIP types from
                            ' xlspRespuestaRealConsultaRazasRespuesta.
                            Case "raza".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper

                                        If xlspRespuestaRealConsultaRazasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaRazasRespuesta.raza.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaRazasRespuesta.raza(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Only "razaporcina" matches, in any letter case. Other spellings
                            ' match neither Case and return an empty string with no error
                            ' recorded.
                            Case "razaporcina".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaRazasRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaRazasRespuesta.razaPorcina.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaRazasRespuesta.razaPorcina(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If
            ' Cuts hold corte and cortePorcino. Singular and plural spellings are both accepted
            ' for each list.
            Case "lspConsultarCorte".ToUpper
                ' Test mode reads xlspRespuestaConsultaCortesRespuesta. The Else branch reads
                ' xlspRespuestaRealConsultaCortesRespuesta.
                If Modo = modoFiscal.Test Then
                    Try
                        ' A first segment outside the four accepted spellings matches no Case and
                        ' returns an empty string with no error.
                        Select Case cNivel1
                            Case "corte".ToUpper, "cortes".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The guard is on the reply. With the reply present and
                                        ' corte Nothing, Length throws and gives code 199.
                                        If xlspRespuestaConsultaCortesRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            ' Counts corte only. cortePorcino has its own count
                                            ' under its own list name.
                                            nCant = xlspRespuestaConsultaCortesRespuesta.corte.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The field of corte(nIndice) is read. With 10 cuts,
                                        ' indexes 0 to 9 are valid.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCortesRespuesta.corte(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "corteporcino" and "cortesporcino" both select the cortePorcino
                            ' list.
                            Case "corteporcino".ToUpper, "cortesporcino".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The same reply guard, now before reading the
                                        ' cortePorcino list.
                                        If xlspRespuestaConsultaCortesRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaConsultaCortesRespuesta.cortePorcino.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts within cortePorcino. A count taken under
                                        ' corte does not bound it.
                                        oValor = pp.GetValue(xlspRespuestaConsultaCortesRespuesta.cortePorcino(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    ' Production counterpart over xlspRespuestaRealConsultaCortesRespuesta, using
                    ' lspAFIP.CodigoDescripcion for the field lookup.
                    Try
                        Select Case cNivel1
                            ' Production corte list, accepting the same singular and plural names
                            ' as the test branch.
                            Case "corte".ToUpper, "cortes".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaCortesRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaCortesRespuesta.corte.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaCortesRespuesta.corte(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Production cortePorcino list. Both spellings reach the same array.
                            Case "corteporcino".ToUpper, "cortesporcino".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaCortesRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaCortesRespuesta.cortePorcino.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaCortesRespuesta.cortePorcino(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If
            ' Expenses use the one-level layout: "itemcantidad" or a field of gasto(nIndice).
            Case "lspConsultarGasto".ToUpper
                ' Test mode reads xlspRespuestaConsultaGastosRespuesta. The Else branch reads
                ' xlspRespuestaRealConsultaGastosRespuesta.
                If Modo = modoFiscal.Test Then
                    Try
                        ' One-level layout. "itemcantidad" or a field of gasto(nIndice), with
                        ' deeper segments not consulted.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' "0" only when no test reply is stored. A present reply with a
                                ' Nothing gasto list throws on Length.
                                If xlspRespuestaConsultaGastosRespuesta Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaConsultaGastosRespuesta.gasto.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                ' An index equal to the count is already past the end and is
                                ' recorded as code 199.
                                oValor = pp.GetValue(xlspRespuestaConsultaGastosRespuesta.gasto(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    Try
                        ' Production counterpart with the same one-level rules.
                        Select Case cNivel1
                            Case "itemcantidad".ToUpper
                                ' 0 is returned only when no production reply is stored. A Nothing
                                ' gasto list inside a reply is reported as code 199.
                                If xlspRespuestaRealConsultaGastosRespuesta Is Nothing Then
                                    cRetorno = "0"
                                Else
                                    Dim nCant As Integer
                                    nCant = xlspRespuestaRealConsultaGastosRespuesta.gasto.Length
                                    cRetorno = nCant.ToString

                                End If
                            Case Else
                                pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                ' The element comes from the production gasto list, with the
                                ' property matched on lspAFIP.CodigoDescripcion.
                                oValor = pp.GetValue(xlspRespuestaRealConsultaGastosRespuesta.gasto(nIndice), Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If
            ' Taxes hold tributo and tributoPorcino, each addressed as list.itemcantidad or
            ' list.field.
            Case "lspConsultarTributo".ToUpper
                ' Test mode reads xlspRespuestaConsultaTributoRespuesta, which holds the tributo
                ' and tributoPorcino lists.
                If Modo = modoFiscal.Test Then
                    Try
                        ' As with the other two-list catalogs, an unknown first segment yields an
                        ' empty result without recording an error.
                        Select Case cNivel1
                            ' "tributo.itemcantidad" gives the count. "tributo.x" with nIndice
                            ' reads property x of one element.
                            Case "tributo".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        ' The guard is on the reply. A reply without a tributo
                                        ' list throws on Length and gives code 199.
                                        If xlspRespuestaConsultaTributoRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaConsultaTributoRespuesta.tributo.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The field is read from tributo(nIndice), with the
                                        ' property found by the second segment.
                                        oValor = pp.GetValue(xlspRespuestaConsultaTributoRespuesta.tributo(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "tributoPorcino" selects the second list. Its count and index are
                            ' independent of the tributo list.
                            Case "tributoPorcino".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaConsultaTributoRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            ' Length of tributoPorcino alone. A caller needs this
                                            ' count, not the tributo one, to bound nIndice below.
                                            nCant = xlspRespuestaConsultaTributoRespuesta.tributoPorcino.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIPTest.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaConsultaTributoRespuesta.tributoPorcino(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                Else
                    ' Production counterpart reading xlspRespuestaRealConsultaTributoRespuesta.
                    Try
                        Select Case cNivel1
                            ' Production tributo list, read from
                            ' xlspRespuestaRealConsultaTributoRespuesta with lspAFIP types.
                            Case "tributo".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaTributoRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaTributoRespuesta.tributo.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaTributoRespuesta.tributo(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Only the exact name tributoPorcino, in any letter case, matches.
                            ' There is no plural alias.
                            Case "tributoPorcino".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        If xlspRespuestaRealConsultaTributoRespuesta Is Nothing Then
                                            cRetorno = "0"
                                        Else
                                            Dim nCant As Integer
                                            nCant = xlspRespuestaRealConsultaTributoRespuesta.tributoPorcino.Length
                                            cRetorno = nCant.ToString

                                        End If
                                    Case Else
                                        pp = GetType(lspAFIP.CodigoDescripcion).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealConsultaTributoRespuesta.tributoPorcino(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try

                End If

            ' These four method names all read the same stored field: xlspRespuestaLiquidacion in
            ' test mode and xlspRespuestaRealLiquidacion otherwise. Single parts such as cabecera
            ' take a two-segment path and ignore nIndice. The lists dte, tributo,
            ' itemDetalleLiquidacion, gasto and guia take list.itemcantidad or list.field together
            ' with nIndice.
            Case "lspGenerarLiquidacion".ToUpper, "lspconsultarLiquidacionPorCae".ToUpper, "lspconsultarLiquidacionPorNroComprobante".ToUpper, "lspAjustarLiquidacion".ToUpper

                ' The stored reply is shared by all four method names. After any of them has
                ' filled it, reading under another of the four names returns the same data.
                If Modo = modoFiscal.Test Then
                    Try
                        ' Named parts are tried first. Only a first segment that matches none of
                        ' them is treated as a field of the reply itself.
                        Select Case cNivel1
                            ' "cabecera" and "encabezado" are accepted as the same name for the
                            ' header part.
                            Case "cabecera".ToUpper, "encabezado".ToUpper
                                ' This Select has only Case Else, so every second segment is taken
                                ' as a property name and no keyword is reserved at this level.
                                Select Case cNivel2

                                    Case Else
                                        ' Field names are matched on CabeceraLiquidacionRespuesta,
                                        ' the header type of the test proxy.
                                        pp = GetType(lspAFIPTest.CabeceraLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' GetValue on an instance property with a Nothing target
                                        ' throws TargetException. A reply that lacks cabecera
                                        ' therefore ends as code 199, not as an empty value. If
                                        ' the whole reply is Nothing, the member access throws
                                        ' NullReferenceException first.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.cabecera, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "frigorifico" is the only second segment that opens a third level,
                            ' as in "datosliquidacion.frigorifico.x". Any other second segment is
                            ' read as a property of datosLiquidacion itself.
                            Case "datosliquidacion".ToUpper
                                ' Chooses within datosLiquidacion. "frigorifico" goes one level
                                ' deeper, and any other name is a field of datosLiquidacion.
                                Select Case cNivel2
                                    Case "frigorifico".ToUpper
                                        Select Case cNivel3

                                            Case Else
                                                ' The third segment names a property of
                                                ' FrigorificoRespuesta. For
                                                ' "datosliquidacion.frigorifico.x", x is looked up
                                                ' here.
                                                pp = GetType(lspAFIPTest.FrigorificoRespuesta).GetProperty(cNivel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                                ' Reaching frigorifico goes through
                                                ' datosLiquidacion. If either object is Nothing, the
                                                ' read throws and is recorded as code 199.
                                                oValor = pp.GetValue(xlspRespuestaLiquidacion.datosLiquidacion.frigorifico, Nothing)
                                                cRetorno = oValor.ToString
                                        End Select

                                    Case Else
                                        ' For "datosliquidacion.x", x is a property of
                                        ' DatosLiquidacionRespuesta. A path
                                        ' "datosliquidacion.frigorifico" never reaches here,
                                        ' because FRIGORIFICO is matched first.
                                        pp = GetType(lspAFIPTest.DatosLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.datosLiquidacion, Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                            ' "emisor.x" reads property x of the emitter part. nIndice is not used
                            ' for single parts.
                            Case "emisor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.EmisorRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' A reply stored without an emisor part gives a Nothing
                                        ' target, so GetValue throws and the read is recorded as
                                        ' code 199.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.emisor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "receptor.x" reads property x of the receiver part through
                            ' ReceptorRespuesta.
                            Case "receptor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.ReceptorRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.receptor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "metadata.x" reads property x of the reply's metadata object.
                            Case "metadata".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.Metadata).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.metadata, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "resumentotales.x" reads property x of the totals summary. This
                            ' reader has no plural alias for it, unlike the poultry reader.
                            Case "resumenTotales".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.ResumenTotalesRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.resumenTotales, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "dte.itemcantidad" gives the number of dte entries, and "dte.x" with
                            ' nIndice reads one entry.
                            Case "dte".ToUpper
                                Select Case cNivel2
                                    ' Unlike the catalog readers, this count has no Nothing check.
                                    ' A missing reply or a missing dte list ends as code 199, not
                                    ' as "0".
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Length is read directly. An empty dte array gives "0",
                                        ' but a missing one is recorded as code 199.
                                        nCant = xlspRespuestaLiquidacion.dte.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.DTERespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The DTERespuesta property is read from dte(nIndice).
                                        ' With two elements, nIndice 0 and 1 are valid and 2 fails
                                        ' with code 199.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.dte(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                            ' The settlement's own tributo list, apart from the
                            ' lspConsultarTributo catalog. Elements are read with
                            ' TributoRespuesta.
                            Case "tributo".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' No Nothing guard, as with dte. A reply without tributo
                                        ' entries in a Nothing list gives code 199, not "0".
                                        nCant = xlspRespuestaLiquidacion.tributo.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.TributoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.tributo(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' "itemdetalleliquidacion.itemcantidad" or "itemdetalleliquidacion.x"
                            ' for the settlement's line items.
                            Case "itemDetalleLiquidacion".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Count of line items. It bounds nIndice for the field
                                        ' reads below.
                                        nCant = xlspRespuestaLiquidacion.itemDetalleLiquidacion.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.ItemDetalleLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice picks the line item. With 3 items, 0 to 2 are
                                        ' valid.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.itemDetalleLiquidacion(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' The settlement's gasto list, read with GastoRespuesta rather than
                            ' the catalog element type.
                            Case "gasto".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length, so a missing gasto list is recorded as
                                        ' code 199 rather than returned as "0".
                                        nCant = xlspRespuestaLiquidacion.gasto.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.GastoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.gasto(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' The settlement's guia list, addressed as "guia.itemcantidad" or
                            ' "guia.x".
                            Case "guia".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' With 2 guides this returns "2", and nIndice 0 and 1 are
                                        ' valid below.
                                        nCant = xlspRespuestaLiquidacion.guia.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.GuiaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacion.guia(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' A one-segment path that names none of the parts above is read as a
                            ' property of the reply object itself. Any further segments are
                            ' ignored in this branch.
                            Case Else
                                pp = GetType(lspAFIPTest.LiquidacionDetalleRespuesta).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The target is the whole reply. With no stored reply, GetValue
                                ' throws TargetException and the read is recorded as code 199.
                                oValor = pp.GetValue(xlspRespuestaLiquidacion, Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    ' Production counterpart of the settlement reader. It has the same path layout
                    ' and aliases, reading xlspRespuestaRealLiquidacion with lspAFIP types.
                    Try
                        ' Production settlement reader. Each named part below mirrors the test
                        ' branch, reading xlspRespuestaRealLiquidacion.
                        Select Case cNivel1
                            Case "cabecera".ToUpper, "encabezado".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.CabeceraLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The header is read from the production reply. A missing
                                        ' cabecera gives a Nothing target and code 199.
                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.cabecera, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "datosliquidacion".ToUpper
                                Select Case cNivel2
                                    ' The third segment names the frigorifico property. A path
                                    ' stopping at "datosliquidacion.frigorifico" leaves it empty,
                                    ' GetProperty finds nothing, and the read ends as code 199.
                                    Case "frigorifico".ToUpper
                                        Select Case cNivel3

                                            Case Else
                                                pp = GetType(lspAFIP.FrigorificoRespuesta).GetProperty(cNivel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                                ' Both datosLiquidacion and frigorifico of the
                                                ' production reply have to be present for this read
                                                ' to succeed.
                                                oValor = pp.GetValue(xlspRespuestaRealLiquidacion.datosLiquidacion.frigorifico, Nothing)
                                                cRetorno = oValor.ToString
                                        End Select

                                    Case Else
                                        ' For "datosliquidacion.x" in production, x is looked up
                                        ' on lspAFIP.DatosLiquidacionRespuesta.
                                        pp = GetType(lspAFIP.DatosLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.datosLiquidacion, Nothing)
                                        cRetorno = oValor.ToString

                                End Select

                            Case "emisor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.EmisorRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The emitter part of the production reply, matched on
                                        ' lspAFIP.EmisorRespuesta.
                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.emisor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "receptor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.ReceptorRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The receiver part of the production reply, matched on
                                        ' lspAFIP.ReceptorRespuesta.
                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.receptor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "metadata".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.Metadata).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' Metadata of the production reply.
                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.metadata, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "resumenTotales".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.ResumenTotalesRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' Totals summary of the production reply.
                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.resumenTotales, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "dte".ToUpper
                                Select Case cNivel2
                                    ' The count has no Nothing guard. An absent production reply
                                    ' or dte list is reported as code 199.
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        nCant = xlspRespuestaRealLiquidacion.dte.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.DTERespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts within the production dte list. With two
                                        ' entries, 2 is already out of range.
                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.dte(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                            Case "tributo".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length with no guard. A missing production
                                        ' tributo list is recorded as code 199.
                                        nCant = xlspRespuestaRealLiquidacion.tributo.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.TributoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.tributo(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "itemDetalleLiquidacion".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Count of production line items, the exclusive upper
                                        ' bound for nIndice below.
                                        nCant = xlspRespuestaRealLiquidacion.itemDetalleLiquidacion.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.ItemDetalleLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.itemDetalleLiquidacion(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            Case "gasto".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length on the production gasto list. A missing
                                        ' list is recorded as code 199, not returned as "0".
                                        nCant = xlspRespuestaRealLiquidacion.gasto.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.GastoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.gasto(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            Case "guia".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length on the production guia list.
                                        nCant = xlspRespuestaRealLiquidacion.guia.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.GuiaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaRealLiquidacion.guia(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' A single-segment path outside the named parts is read as a property
                            ' of the production settlement reply itself.
                            Case Else
                                pp = GetType(lspAFIP.LiquidacionDetalleRespuesta).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The whole production reply is the target. With no stored reply,
                                ' GetValue throws and the read is recorded as code 199.
                                oValor = pp.GetValue(xlspRespuestaRealLiquidacion, Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                End If
            ' The poultry settlement replies are kept in xlspRespuestaLiquidacionAvicola for test
            ' mode and xlspRespuestaLiquidacionRealAvicola otherwise, separate from the livestock
            ' settlement fields.
            Case "lspGenerarLiquidacionAvicola".ToUpper, "lspGenerarAjusteAvicola".ToUpper, "lspconsultarLiquidacionPorNroComprobanteAvicola".ToUpper

                ' Poultry settlement reader. All three method names read the same stored poultry
                ' reply for the current mode.
                If Modo = modoFiscal.Test Then
                    Try
                        ' The first segment chooses a part of the poultry reply. There is no guia
                        ' branch here, so "guia" falls to the Case Else at the end.
                        Select Case cNivel1
                            Case "cabecera".ToUpper, "encabezado".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        ' The header type is the same CabeceraLiquidacionRespuesta
                                        ' used by the livestock reader.
                                        pp = GetType(lspAFIPTest.CabeceraLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The header comes from the poultry reply. The shape of
                                        ' the path is the same as for the livestock settlement:
                                        ' cabecera or encabezado, then a field name.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.cabecera, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Both "datosliquidacion.granja.x" and "datosliquidacion.x" read from
                            ' the granja object. The two-segment form takes the property name from
                            ' the second segment and the three-segment form from the third.
                            Case "datosliquidacion".ToUpper
                                ' granja is the only named second segment. Every other second
                                ' segment is read from granja as well.
                                Select Case cNivel2
                                    Case "granja".ToUpper
                                        Select Case cNivel3

                                            Case Else
                                                ' With the path "datosliquidacion.granja" alone,
                                                ' cNivel3 is empty, no property matches, and the
                                                ' read ends as code 199.
                                                pp = GetType(lspAFIPTest.DatosGranjaAvicola).GetProperty(cNivel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                                oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.datosLiquidacion.granja, Nothing)
                                                cRetorno = oValor.ToString
                                        End Select

                                    Case Else
                                        ' The second segment is looked up on DatosGranjaAvicola
                                        ' and read from granja. The other properties of
                                        ' datosLiquidacion cannot be reached through this path.
                                        pp = GetType(lspAFIPTest.DatosGranjaAvicola).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.datosLiquidacion.granja, Nothing)
                                        cRetorno = oValor.ToString

                                End Select

                            ' Emitter part of the poultry reply, matched on EmisorAvicolaRespuesta
                            ' rather than the livestock emitter type.
                            Case "emisor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.EmisorAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.emisor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Receiver part of the poultry reply, matched on
                            ' ReceptorAvicolaRespuesta.
                            Case "receptor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.ReceptorAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.receptor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' The same Metadata type as the livestock reader, read from the
                            ' poultry reply.
                            Case "metadata".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.Metadata).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.metadata, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Totals summary of the poultry reply. "resumenestotales" below reads
                            ' the same object.
                            Case "resumenTotales".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.ResumenTotalesRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.resumenTotales, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Poultry dte entries are read with DTEAvicolaRespuesta.
                            Case "dte".ToUpper
                                Select Case cNivel2
                                    ' Like the livestock settlement counts, this one reads Length
                                    ' directly. An absent list or reply is reported as code 199,
                                    ' never as "0".
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        nCant = xlspRespuestaLiquidacionAvicola.dte.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.DTEAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.dte(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                            ' The poultry tributo list, read with the shared TributoRespuesta
                            ' type.
                            Case "tributo".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length. A missing tributo list is recorded as
                                        ' code 199.
                                        nCant = xlspRespuestaLiquidacionAvicola.tributo.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.TributoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.tributo(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Poultry line items, addressed as
                            ' "itemdetalleliquidacion.itemcantidad" or "itemdetalleliquidacion.x".
                            Case "itemDetalleLiquidacion".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        nCant = xlspRespuestaLiquidacionAvicola.itemDetalleLiquidacion.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        ' Uses the poultry item type
                                        ' ItemDetalleLiquidacionAvicolaRespuesta, not the
                                        ' livestock one.
                                        pp = GetType(lspAFIPTest.ItemDetalleLiquidacionAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' With 4 items, nIndice 0 to 3 are valid, and 4 is
                                        ' recorded as code 199.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.itemDetalleLiquidacion(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' The poultry gasto list, read with the shared GastoRespuesta type.
                            Case "gasto".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        nCant = xlspRespuestaLiquidacionAvicola.gasto.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIPTest.GastoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.gasto(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' "resumenestotales" is accepted as another spelling that reads the
                            ' same resumenTotales object.
                            Case "resumenestotales".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIPTest.ResumenTotalesRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola.resumenTotales, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Any other first segment, "guia" included, is looked up as a property
                            ' of LiquidacionAvicolaDetalleRespuesta and read from the reply
                            ' itself.
                            Case Else
                                pp = GetType(lspAFIPTest.LiquidacionAvicolaDetalleRespuesta).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                ' The whole poultry reply is the target. With none stored, the
                                ' read ends as code 199.
                                oValor = pp.GetValue(xlspRespuestaLiquidacionAvicola, Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                Else
                    Try
                        ' Production poultry reader. It has the same named parts and aliases as
                        ' the test branch, read from xlspRespuestaLiquidacionRealAvicola.
                        Select Case cNivel1
                            Case "cabecera".ToUpper, "encabezado".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.CabeceraLiquidacionRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' Production counterpart of the poultry header read: it
                                        ' uses lspAFIP.CabeceraLiquidacionRespuesta on
                                        ' xlspRespuestaLiquidacionRealAvicola.cabecera.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.cabecera, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' The production datosLiquidacion also routes both the two-segment and
                            ' three-segment forms to granja.
                            Case "datosliquidacion".ToUpper
                                Select Case cNivel2
                                    Case "granja".ToUpper
                                        Select Case cNivel3

                                            Case Else
                                                pp = GetType(lspAFIP.DatosGranjaAvicola).GetProperty(cNivel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                                ' The granja object is reached through
                                                ' datosLiquidacion. If either is Nothing, the read
                                                ' is recorded as code 199.
                                                oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.datosLiquidacion.granja, Nothing)
                                                cRetorno = oValor.ToString
                                        End Select

                                    Case Else
                                        ' The second segment is matched on
                                        ' lspAFIP.DatosGranjaAvicola and read from the production
                                        ' granja object.
                                        pp = GetType(lspAFIP.DatosGranjaAvicola).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.datosLiquidacion.granja, Nothing)
                                        cRetorno = oValor.ToString

                                End Select

                            Case "emisor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        ' Emitter part of the production poultry reply.
                                        pp = GetType(lspAFIP.EmisorAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.emisor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "receptor".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        ' Receiver part of the production poultry reply.
                                        pp = GetType(lspAFIP.ReceptorAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.receptor, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "metadata".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        ' Metadata of the production poultry reply.
                                        pp = GetType(lspAFIP.Metadata).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.metadata, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "resumenTotales".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        ' Totals summary of the production poultry reply.
                                        pp = GetType(lspAFIP.ResumenTotalesRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.resumenTotales, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "dte".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length. A missing dte list in the production
                                        ' poultry reply is recorded as code 199.
                                        nCant = xlspRespuestaLiquidacionRealAvicola.dte.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.DTEAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' nIndice counts within the production poultry dte list.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.dte(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select

                            Case "tributo".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length on the production poultry tributo list.
                                        nCant = xlspRespuestaLiquidacionRealAvicola.tributo.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.TributoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.tributo(nIndice), Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            Case "itemDetalleLiquidacion".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Count of production poultry line items, bounding nIndice
                                        ' below.
                                        nCant = xlspRespuestaLiquidacionRealAvicola.itemDetalleLiquidacion.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.ItemDetalleLiquidacionAvicolaRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        ' The line item is read with
                                        ' lspAFIP.ItemDetalleLiquidacionAvicolaRespuesta.
                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.itemDetalleLiquidacion(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            Case "gasto".ToUpper
                                Select Case cNivel2
                                    Case "itemcantidad".ToUpper
                                        Dim nCant As Integer
                                        ' Direct Length on the production poultry gasto list.
                                        nCant = xlspRespuestaLiquidacionRealAvicola.gasto.Length
                                        cRetorno = nCant.ToString

                                    Case Else
                                        pp = GetType(lspAFIP.GastoRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.gasto(nIndice), Nothing)
                                        cRetorno = oValor.ToString

                                End Select
                            ' Production spelling alias for resumenTotales, reading the same
                            ' object as the "resumenTotales" case above.
                            Case "resumenestotales".ToUpper
                                Select Case cNivel2

                                    Case Else
                                        pp = GetType(lspAFIP.ResumenTotalesRespuesta).GetProperty(cNivel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)

                                        oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola.resumenTotales, Nothing)
                                        cRetorno = oValor.ToString
                                End Select
                            ' Any other first segment is a property of
                            ' lspAFIP.LiquidacionAvicolaDetalleRespuesta, read from the production
                            ' poultry reply.
                            Case Else
                                pp = GetType(lspAFIP.LiquidacionAvicolaDetalleRespuesta).GetProperty(cNivel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public)
                                oValor = pp.GetValue(xlspRespuestaLiquidacionRealAvicola, Nothing)
                                cRetorno = oValor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cNivel1 & cNivel2 & cNivel3 & cNivel4 & nIndice.ToString
                        bRetorno = False
                    End Try
                End If


        End Select


        ' cRetorno is the only output. It stays empty on every failure path and for unmatched
        ' method names or list names.
        Return cRetorno
    End Function

End Class
