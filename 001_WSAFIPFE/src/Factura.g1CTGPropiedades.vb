Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System
Imports System.Web
Imports WSAFIPFEC

Partial Public Class Factura
#Region "Errores: Propiedades, Métodos"
#Region "Propiedades"

    ''' <summary>
    ''' All the indexed error accessors share IndiceItem, and each checks it against its own count.
    ''' One index can be valid for one service and out of range for another. Out of range, including
    ''' an empty list, gives "".
    ''' </summary>
    Public ReadOnly Property lpgErrorDescripcion() As String
        Get
            ' With a count of 0 the upper bound becomes -1, so no index passes and the list is
            ' never touched.
            If (IndiceItem >= 0) And (IndiceItem <= (lpgErrorItemCantidad - 1)) Then
                ' This line runs only when IndiceItem lies between 0 and lpgErrorItemCantidad - 1.
                ' The indexer therefore never goes past the entries the count reports. For
                ' example, with a count of 3 and IndiceItem 2, the third entry's descripcion is
                ' returned.
                Return alpgErrores(IndiceItem).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same range test, bounded by lumErrorItemCantidad. With IndiceItem 4 and two lum errors this
    ''' returns "", even when another list with five entries still answers for index 4.
    ''' </summary>
    Public ReadOnly Property lumErrorDescripcion() As String
        Get
            ' VB's And evaluates both comparisons even when the first is False. Both sides are
            ' plain integer tests with no side effects, so the result matches a short-circuit
            ' check.
            If (IndiceItem >= 0) And (IndiceItem <= (lumErrorItemCantidad - 1)) Then
                Return alumErrores(IndiceItem).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The cpe list and cpeErrorItemCantidad are checked on their own. How many errors other
    ''' services hold does not affect what this returns.
    ''' </summary>
    Public ReadOnly Property cpeErrorDescripcion() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= (cpeErrorItemCantidad - 1)) Then
                Return acpeErrores(IndiceItem).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Bounded by lspErrorItemCantidad, so an index valid for lpg can still give "" here.
    ''' </summary>
    Public ReadOnly Property lspErrorDescripcion() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= (lspErrorItemCantidad - 1)) Then
                Return alspErrores(IndiceItem).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' The bound comes from TErrorItemCantidad, and the entry from atErrores at the shared
    ''' IndiceItem.
    ''' </summary>
    Public ReadOnly Property tErrorDescripcion() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= (TErrorItemCantidad - 1)) Then
                Return atErrores(IndiceItem).descripcion
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The cc errors expose msg and code rather than descripcion and codigo.
    ''' </summary>
    Public ReadOnly Property ccErrorMsg() As String
        Get
            ' A negative IndiceItem fails the first comparison. An index equal to the count fails
            ' the second, so -1 and 2 both give "" when there are two cc errors.
            If (IndiceItem >= 0) And (IndiceItem <= (ccErrorItemCantidad - 1)) Then
                Return accErrores(IndiceItem).msg
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The Integer variants return 0 when the index falls outside the list. A caller cannot tell
    ''' that apart from a real tipo of 0 without checking the count.
    ''' </summary>
    Public ReadOnly Property lpgErrorTipo() As Integer
        Get
            ' Uses the same range test as lpgErrorDescripcion. For any IndiceItem, this returns 0
            ' exactly when that one returns "".
            If (IndiceItem >= 0) And (IndiceItem <= (lpgErrorItemCantidad - 1)) Then
                Return alpgErrores(IndiceItem).tipo
            Else : Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same test against lumErrorItemCantidad. An out-of-range index returns 0 rather than
    ''' throwing.
    ''' </summary>
    Public ReadOnly Property lumErrorTipo() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= (lumErrorItemCantidad - 1)) Then
                Return alumErrores(IndiceItem).tipo
            Else : Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Bounded by cpeErrorItemCantidad, and reads tipo from acpeErrores.
    ''' </summary>
    Public ReadOnly Property cpeErrorTipo() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= (cpeErrorItemCantidad - 1)) Then
                Return acpeErrores(IndiceItem).tipo
            Else : Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The properties ending in 1 always read the first entry and ignore IndiceItem. (count - 1)
    ''' &gt;= 0 is the same test as count &gt; 0, so an empty list gives "".
    ''' </summary>
    Public ReadOnly Property lpgErrorDescripcion1() As String
        Get
            ' With a count of 0 the test is -1 >= 0, which is False, so "" comes back. With a
            ' count of 1 or more, index 0 is known to exist.
            If (lpgErrorItemCantidad - 1) >= 0 Then
                Return alpgErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First lsp error. Reading it does not depend on IndiceItem, so callers can check the first
    ''' message without resetting the shared index.
    ''' </summary>
    Public ReadOnly Property lspErrorDescripcion1() As String
        Get
            If (lspErrorItemCantidad - 1) >= 0 Then
                Return alspErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Tests TErrorItemCantidad, then reads entry 0 of atErrores.
    ''' </summary>
    Public ReadOnly Property tErrorDescripcion1() As String
        Get
            If (TErrorItemCantidad - 1) >= 0 Then
                Return atErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First rc error's text, guarded by rcErrorItemCantidad. No indexed rc accessor appears in
    ''' this region, so entries after the first are not read here.
    ''' </summary>
    Public ReadOnly Property rcErrorDescripcion1() As String
        Get
            If (rcErrorItemCantidad - 1) >= 0 Then
                Return arcErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First fec error, guarded by fecErrorItemCantidad the same way.
    ''' </summary>
    Public ReadOnly Property fecErrorDescripcion1() As String
        Get
            If (fecErrorItemCantidad - 1) >= 0 Then
                Return afecErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' First lum error's descripcion. It returns the same text as lumErrorDescripcion when
    ''' IndiceItem is 0.
    ''' </summary>
    Public ReadOnly Property lumErrorDescripcion1() As String
        Get
            If (lumErrorItemCantidad - 1) >= 0 Then
                Return alumErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First cpe error. The guard uses cpeErrorItemCantidad, so an empty cpe list gives "".
    ''' </summary>
    Public ReadOnly Property cpeErrorDescripcion1() As String
        Get
            If (cpeErrorItemCantidad - 1) >= 0 Then
                Return acpeErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Both the guard and the read use the lpg count and alpgErrores. It therefore returns exactly
    ''' what lpgErrorDescripcion1 returns.
    ''' </summary>
    Public ReadOnly Property cgErrorDescripcion1() As String
        Get
            If (lpgErrorItemCantidad - 1) >= 0 Then
                Return alpgErrores(0).descripcion
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads the msg field of the first cc error, matching the field that ccErrorMsg uses for
    ''' indexed access.
    ''' </summary>
    Public ReadOnly Property ccErrorMsg1() As String
        Get
            If (ccErrorItemCantidad - 1) >= 0 Then
                Return accErrores(0).msg
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the first lpg error's codigo as a String. An empty list gives "".
    ''' </summary>
    Public ReadOnly Property lpgErrorCodigo1() As String
        Get
            If (lpgErrorItemCantidad - 1) >= 0 Then
                Return alpgErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' Looks in two places, in order: first the first error of the first remito in
    ''' validacionesRemitos, then mensajeError of the error response. Any exception while walking
    ''' the nested arrays is swallowed, such as a missing response or an empty array. That leaves
    ''' "", which triggers the fallback.
    ''' </summary>
    Public ReadOnly Property rtErrorDescripcion1() As String
        Get
            ' Starting from "" means that if the first lookup throws, the Trim test below sees an
            ' empty string and moves on to the fallback.
            Dim resultadoLocal As String = ""
            Try
                ' Each level of this chain is read at index 0. A Nothing at any level, or an empty
                ' array, raises an exception, which the empty Catch absorbs.
                resultadoLocal = respuestaarba.validacionesRemitos(0).remito(0).errores(0).error(0).descripcion
            Catch ex As Exception

            End Try
            ' Trim also treats a description made only of spaces as empty. Text such as "   "
            ' therefore falls through to mensajeError as well.
            If resultadoLocal.Trim = "" Then
                Try
                    ' If respuestaarbaerror is Nothing, this access throws and resultadoLocal
                    ' keeps its current value, normally "".
                    resultadoLocal = respuestaarbaerror.mensajeError
                Catch ex As Exception

                End Try
            End If
            ' The result is the remito error text, the error response message, or "" when neither
            ' source could be read.
            Return resultadoLocal
        End Get
    End Property
    ''' <summary>
    ''' Same two-step lookup as rtErrorDescripcion1, returning the code instead of the text.
    ''' </summary>
    Public ReadOnly Property rtErrorCodigo1() As String
        Get
            ' Starts empty so the fallback below runs whenever the remito lookup throws.
            Dim resultadoLocal As String = ""
            Try
                ' Same index-0 chain as rtErrorDescripcion1, reading codigo instead of
                ' descripcion.
                resultadoLocal = respuestaarba.validacionesRemitos(0).remito(0).errores(0).error(0).codigo
            Catch ex As Exception

            End Try
            ' A blank or missing remito code sends the lookup to codigoError of the error
            ' response.
            If resultadoLocal.Trim = "" Then
                Try
                    ' A failure here leaves resultadoLocal as it was, so the property can return
                    ' "".
                    resultadoLocal = respuestaarbaerror.codigoError
                Catch ex As Exception

                End Try
            End If
            ' Returns whichever code was found first, or "".
            Return resultadoLocal
        End Get
    End Property
    Public ReadOnly Property rtErrorTipo1() As String
        Get
            ' The value starts empty, so the following test is always True and tipoError is always
            ' read. Unlike the other rt properties, this one does no remito lookup first.
            Dim resultadoLocal As String = ""
            If resultadoLocal.Trim = "" Then
                Try
                    ' tipoError comes only from the error response. If that object is Nothing, the
                    ' exception is swallowed and resultadoLocal stays "".
                    resultadoLocal = respuestaarbaerror.tipoError
                Catch ex As Exception

                End Try
            End If
            Try
                ' Nothing, "" or blank text all become "E", so the getter never returns an empty
                ' string. OrElse stops before Trim when the value is Nothing. For example, with no
                ' error response at all the result is "E".
                If resultadoLocal Is Nothing OrElse resultadoLocal.Trim = "" Then resultadoLocal = "E"
            Catch ex As Exception

            End Try
            ' Either the tipoError text from the error response or the default "E".
            Return resultadoLocal

        End Get
    End Property
    ''' <summary>
    ''' Any failure to reach the first remito yields "". An empty result therefore means there was
    ''' no answer, not a negative one.
    ''' </summary>
    Public ReadOnly Property rtProcesado1() As String
        Get
            Dim resultadoLocal As String = ""
            Try
                ' procesado of the first remito only. A Nothing response or an empty array jumps
                ' to the Catch.
                resultadoLocal = respuestaarba.validacionesRemitos(0).remito(0).procesado
            Catch ex As Exception
                ' Resets to "" in case the exception left the local unassigned, which keeps the
                ' empty-string contract explicit.
                resultadoLocal = ""
            End Try

            ' Returns "" or the procesado text; it never returns an exception to the caller.
            Return resultadoLocal
        End Get
    End Property

    ''' <summary>
    ''' Only the first remito's COT is exposed; any further remitos in validacionesRemitos are not
    ''' reachable through this property.
    ''' </summary>
    Public ReadOnly Property rtCOT() As String
        Get
            Dim resultadoLocal As String = ""
            Try
                ' Reads cot from index 0 at both array levels. An empty validacionesRemitos
                ' throws, which the Catch turns into "".
                resultadoLocal = respuestaarba.validacionesRemitos(0).remito(0).cot
            Catch ex As Exception
                resultadoLocal = ""
            End Try

            Return resultadoLocal
        End Get
    End Property

    ''' <summary>
    ''' Read from the top level of the response. Returns "" when that access throws.
    ''' </summary>
    Public ReadOnly Property rtCodigoIntegridad() As String
        Get
            Dim resultadoLocal As String = ""
            Try
                ' Needs only respuestaarba itself to be set, not any remito entries. A response
                ' with an integrity code but no remitos still yields its value.
                resultadoLocal = respuestaarba.codigoIntegridad
            Catch ex As Exception
                resultadoLocal = ""
            End Try

            Return resultadoLocal
        End Get
    End Property

    ''' <summary>
    ''' First lsp error's codigo, guarded by lspErrorItemCantidad.
    ''' </summary>
    Public ReadOnly Property lspErrorCodigo1() As String
        Get
            If (lspErrorItemCantidad - 1) >= 0 Then
                Return alspErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First t error's codigo. The guard is TErrorItemCantidad, the same as for tErrorDescripcion1.
    ''' </summary>
    Public ReadOnly Property tErrorCodigo1() As String
        Get
            If (TErrorItemCantidad - 1) >= 0 Then
                Return atErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First rc error's codigo. It pairs with rcErrorDescripcion1 because both use
    ''' rcErrorItemCantidad.
    ''' </summary>
    Public ReadOnly Property rcErrorCodigo1() As String
        Get
            If (rcErrorItemCantidad - 1) >= 0 Then
                Return arcErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property
    ''' <summary>
    ''' First fec error's codigo, "" when fecErrorItemCantidad is 0.
    ''' </summary>
    Public ReadOnly Property fecErrorCodigo1() As String
        Get
            If (fecErrorItemCantidad - 1) >= 0 Then
                Return afecErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' First lum error's codigo, guarded the same way as lumErrorDescripcion1.
    ''' </summary>
    Public ReadOnly Property lumErrorCodigo1() As String
        Get
            If (lumErrorItemCantidad - 1) >= 0 Then
                Return alumErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' First cpe error's codigo. An empty cpe list gives "".
    ''' </summary>
    Public ReadOnly Property cpeErrorCodigo1() As String
        Get
            If (cpeErrorItemCantidad - 1) >= 0 Then
                Return acpeErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Like cgErrorDescripcion1, this tests the lpg count and reads alpgErrores. Its value always
    ''' equals lpgErrorCodigo1.
    ''' </summary>
    Public ReadOnly Property cgErrorCodigo1() As String
        Get
            If (lpgErrorItemCantidad - 1) >= 0 Then
                Return alpgErrores(0).codigo
            Else : Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when there are no cc errors, the same value an actual code of 0 would give.
    ''' </summary>
    Public ReadOnly Property ccErrorCode1() As Integer
        Get
            ' Reads the code member of the first cc error. It pairs with ccErrorMsg1 under the
            ' same guard.
            If (ccErrorItemCantidad - 1) >= 0 Then
                Return accErrores(0).code
            Else : Return 0
            End If
        End Get

    End Property


#End Region
#End Region
#Region "Consulta de CTG Propiedades"
    ''' <summary>
    ''' The g and g1 prefixed properties are two names for one backing field. A write through one is
    ''' seen through the other.
    ''' </summary>
    Public Property gCTGCodigoEspecie() As String
        Set(ByVal value As String)
            ' Stored exactly as given, with no trimming or empty-to-"0" rule, unlike the CUIT
            ' properties below.
            gstrCTGCodigoEspecie = value
        End Set
        Get
            Return gstrCTGCodigoEspecie
        End Get
    End Property
    ''' <summary>
    ''' Writes the same gstrCTGCodigoEspecie, so callers may use either name.
    ''' </summary>
    Public Property g1CTGCodigoEspecie() As String
        Set(ByVal value As String)
            gstrCTGCodigoEspecie = value
        End Set
        Get
            Return gstrCTGCodigoEspecie
        End Get
    End Property
    ''' <summary>
    ''' Stored verbatim, and shared with g1CTGCodigoCosecha.
    ''' </summary>
    Public Property gCTGCodigoCosecha() As String
        Set(ByVal value As String)
            gstrCTGCodigoCosecha = value
        End Set
        Get
            Return gstrCTGCodigoCosecha
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGCodigoCosecha over gstrCTGCodigoCosecha.
    ''' </summary>
    Public Property g1CTGCodigoCosecha() As String
        Set(ByVal value As String)
            gstrCTGCodigoCosecha = value
        End Set
        Get
            Return gstrCTGCodigoCosecha
        End Get
    End Property
    ''' <summary>
    ''' The Integer form needs no conversion; the value goes straight into the field.
    ''' </summary>
    Public Property gCTGCodigoLocalidadDestino() As Integer
        Set(ByVal value As Integer)
            giCTGcodigoLocalidadDestino = value
        End Set
        Get
            Return giCTGcodigoLocalidadDestino
        End Get
    End Property
    ''' <summary>
    ''' Same field as gCTGCodigoLocalidadDestino and g1CTGCodigoLocalidadDestinoS.
    ''' </summary>
    Public Property g1CTGCodigoLocalidadDestino() As Integer
        Set(ByVal value As Integer)
            giCTGcodigoLocalidadDestino = value
        End Set
        Get
            Return giCTGcodigoLocalidadDestino
        End Get
    End Property
    ''' <summary>
    ''' String form of the Integer property. Empty text becomes "0", and so does Nothing, because VB
    ''' compares Nothing equal to "". Any other text must be a whole number in Integer range, or the
    ''' implicit conversion throws.
    ''' </summary>
    Public Property g1CTGCodigoLocalidadDestinoS() As String
        Set(ByVal value As String)
            ' For example, "" stores 0 and reads back "0", while "1234" stores 1234 and reads back
            ' "1234". The string-to-Integer assignment relies on VB's implicit conversion, which
            ' Option Strict Off allows.
            If value = "" Then value = "0"
            giCTGcodigoLocalidadDestino = value
        End Set
        Get
            ' Returns the stored Integer as text, so a value set through the Integer property,
            ' such as 56, reads here as "56".
            Return giCTGcodigoLocalidadDestino.ToString
        End Get
    End Property
    ''' <summary>
    ''' Integer entry point for giCTGcodigoLocalidadOrigen, with no conversion.
    ''' </summary>
    Public Property gCTGCodigoLocalidadOrigen() As Integer
        Set(ByVal value As Integer)
            giCTGcodigoLocalidadOrigen = value
        End Set
        Get
            Return giCTGcodigoLocalidadOrigen
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGCodigoLocalidadOrigen, with one backing field.
    ''' </summary>
    Public Property g1CTGCodigoLocalidadOrigen() As Integer
        Set(ByVal value As Integer)
            giCTGcodigoLocalidadOrigen = value
        End Set
        Get
            Return giCTGcodigoLocalidadOrigen
        End Get
    End Property
    ''' <summary>
    ''' Same conversion rule as g1CTGCodigoLocalidadDestinoS: empty or Nothing stores 0, and
    ''' non-numeric text throws on assignment.
    ''' </summary>
    Public Property g1CTGCodigoLocalidadOrigenS() As String
        Set(ByVal value As String)
            ' An empty value becomes "0" before the implicit conversion. Without this step,
            ' converting "" to a number would throw.
            If value = "" Then value = "0"
            giCTGcodigoLocalidadOrigen = value
        End Set
        Get
            Return giCTGcodigoLocalidadOrigen.ToString
        End Get
    End Property
    ''' <summary>
    ''' Empty or Nothing is stored as 0, so after clearing, the getter returns "0" rather than "".
    ''' Text that cannot convert to the backing field's type throws on assignment.
    ''' </summary>
    Public Property gCTGCuitDestinatario() As String
        Set(ByVal value As String)
            ' For example, "" is stored as 0, so the getter then reads "0". Text that is not
            ' purely numeric, such as a CUIT written with dashes, fails the conversion and throws.
            If value = "" Then value = "0"
            glCTGCUITDestinatario = value
        End Set
        Get
            Return glCTGCUITDestinatario.ToString
        End Get
    End Property
    ''' <summary>
    ''' Alias over glCTGCUITDestinatario, with the same empty-to-"0" rule.
    ''' </summary>
    Public Property g1CTGCuitDestinatario() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITDestinatario = value
        End Set
        Get
            Return glCTGCUITDestinatario.ToString
        End Get
    End Property

    ''' <summary>
    ''' Same conversion rule. Clearing it with "" leaves 0, and its getter reads "0", not "".
    ''' </summary>
    Public Property g1CTGCuitSolicitante() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITSolicitante = value
        End Set
        Get
            Return glCTGCUITSolicitante.ToString
        End Get
    End Property
    ''' <summary>
    ''' The string passed is a lookup key and must match the property name exactly. Reading calls
    ''' g1NoEspecificar with 2, setting True calls it with 0 and setting False with 1.
    ''' </summary>
    Public Property g1CTGCuitSolicitanteNO() As Boolean
        Get
            ' The getter yields whatever g1NoEspecificar returns for mode 2 with this key. Nothing
            ' is read from glCTGCUITSolicitante.
            Return g1NoEspecificar("g1CTGCuitSolicitante", 2)
        End Get
        Set(ByVal value As Boolean)
            ' The flag lives only behind g1NoEspecificar. This setter stores nothing in a field of
            ' its own.
            If value = True Then
                g1NoEspecificar("g1CTGCuitSolicitante", 0)
            Else
                g1NoEspecificar("g1CTGCuitSolicitante", 1)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Stored as text with no format check, so whatever date layout the caller passes is kept
    ''' unchanged.
    ''' </summary>
    Public Property g1CTGFechaEmisionDesde() As String
        Set(ByVal value As String)
            gstrCTGFechaDesde = value
        End Set
        Get
            Return gstrCTGFechaDesde
        End Get
    End Property
    ''' <summary>
    ''' Stored verbatim like g1CTGFechaEmisionDesde. Nothing here checks that it falls after the
    ''' start date.
    ''' </summary>
    Public Property g1CTGFechaEmisionHasta() As String
        Set(ByVal value As String)
            gstrCTGFechaHasta = value
        End Set
        Get
            Return gstrCTGFechaHasta
        End Get
    End Property
    ''' <summary>
    ''' Empty becomes "0" before the numeric store into glCTGCUITDestino, which g1CTGCuitDestino
    ''' shares.
    ''' </summary>
    Public Property gCTGCuitDestino() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITDestino = value
        End Set
        Get
            Return glCTGCUITDestino.ToString
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGCuitDestino.
    ''' </summary>
    Public Property g1CTGCuitDestino() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITDestino = value
        End Set
        Get
            Return glCTGCUITDestino.ToString
        End Get
    End Property


    ''' <summary>
    ''' The key "g1CTGCuitDestino" matches the name of the CUIT property whose flag it controls.
    ''' </summary>
    Public Property g1CTGCuitDestinoNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGCuitDestino", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCuitDestino", 0)
            Else
                g1NoEspecificar("g1CTGCuitDestino", 1)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Same empty-to-"0" conversion into glCTG. Reading after clearing gives "0".
    ''' </summary>
    Public Property g1CTG() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTG = value
        End Set
        Get
            Return glCTG.ToString
        End Get
    End Property
    ''' <summary>
    ''' Flag keyed by "g1CTG", separate from the stored glCTG value.
    ''' </summary>
    Public Property g1CTGNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTG", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTG", 0)
            Else
                g1NoEspecificar("g1CTG", 1)
            End If
        End Set

    End Property

    ''' <summary>
    ''' An empty operation code is stored as 0 rather than left blank.
    ''' </summary>
    Public Property g1CTGCodigoOperacion() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCodigoOperacion = value
        End Set
        Get
            Return glCTGCodigoOperacion.ToString
        End Get
    End Property
    ''' <summary>
    ''' glCTGCUITRemitenteComercial is also written by g1CTGCuitCanjeador, so the last setter called
    ''' wins.
    ''' </summary>
    Public Property gCTGCuitRemitenteComercial() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITRemitenteComercial = value
        End Set
        Get
            Return glCTGCUITRemitenteComercial.ToString
        End Get
    End Property
    ''' <summary>
    ''' This spelling writes glCTGCUITTransportista, the same field as g1CTGCuitTrasnportista and
    ''' g1CTGCuitTransportista.
    ''' </summary>
    Public Property gCTGCuitTrasnportista() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITTransportista = value
        End Set
        Get
            Return glCTGCUITTransportista.ToString
        End Get
    End Property


    ''' <summary>
    ''' No empty-to-"0" rule here, so "" stays "".
    ''' </summary>
    Public Property g1CTGConsumoPropio() As String
        Set(ByVal value As String)
            gstrConsumoPropio = value
        End Set
        Get
            Return gstrConsumoPropio
        End Get
    End Property
    ''' <summary>
    ''' One of three names over glCTGCUITTransportista.
    ''' </summary>
    Public Property g1CTGCuitTrasnportista() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITTransportista = value
        End Set
        Get
            Return glCTGCUITTransportista.ToString
        End Get
    End Property
    ''' <summary>
    ''' Same conversion rule, into glCTGCUITChofer.
    ''' </summary>
    Public Property g1CTGCuitChofer() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITChofer = value
        End Set
        Get
            Return glCTGCUITChofer.ToString
        End Get
    End Property
    ''' <summary>
    ''' The correctly spelled alias over glCTGCUITTransportista.
    ''' </summary>
    Public Property g1CTGCuitTransportista() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITTransportista = value
        End Set
        Get
            Return glCTGCUITTransportista.ToString
        End Get
    End Property

    ''' <summary>
    ''' Passes the key "g1CTGCuitTrasnportista", the same one g1CTGCuitTrasnportistaNO passes. Both
    ''' spellings therefore read and set a single flag.
    ''' </summary>
    Public Property g1CTGCuitTransportistaNO() As Boolean
        Get
            ' Uses the misspelled key, so it reads the same flag as g1CTGCuitTrasnportistaNO.
            Return g1NoEspecificar("g1CTGCuitTrasnportista", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCuitTrasnportista", 0)
            Else
                g1NoEspecificar("g1CTGCuitTrasnportista", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Key "g1CTGCuitChofer", paired with g1CTGCuitChofer.
    ''' </summary>
    Public Property g1CTGCuitChoferNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGCuitChofer", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCuitChofer", 0)
            Else
                g1NoEspecificar("g1CTGCuitChofer", 1)
            End If
        End Set

    End Property
    ''' <summary>
    ''' Shares its key string with g1CTGCuitTransportistaNO. A change made through either property
    ''' shows in the other.
    ''' </summary>
    Public Property g1CTGCuitTrasnportistaNO() As Boolean
        Get
            ' Same key string as g1CTGCuitTransportistaNO.
            Return g1NoEspecificar("g1CTGCuitTrasnportista", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCuitTrasnportista", 0)
            Else
                g1NoEspecificar("g1CTGCuitTrasnportista", 1)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Empty becomes "0", stored in glCTGCUITRepresentado, which g1CTGCuitRepresentado shares.
    ''' </summary>
    Public Property gCTGCuitRepresentado() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITRepresentado = value
        End Set
        Get
            Return glCTGCUITRepresentado.ToString
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGCuitRepresentado.
    ''' </summary>
    Public Property g1CTGCuitRepresentado() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITRepresentado = value
        End Set
        Get
            Return glCTGCUITRepresentado.ToString
        End Get
    End Property
    ''' <summary>
    ''' Stored in glCTGCUITcorredor, shared with gCTGCuitCorredor.
    ''' </summary>
    Public Property g1CTGCuitCorredor() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITcorredor = value
        End Set
        Get
            Return glCTGCUITcorredor.ToString
        End Get
    End Property
    ''' <summary>
    ''' Alias of g1CTGCuitCorredor.
    ''' </summary>
    Public Property gCTGCuitCorredor() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGCUITcorredor = value
        End Set
        Get
            Return glCTGCUITcorredor.ToString
        End Get
    End Property
    ''' <summary>
    ''' Stores into glCTGCUITRemitenteComercial, the field behind gCTGCuitRemitenteComercial.
    ''' Setting the canjeador CUIT replaces the remitente comercial CUIT, and the reverse.
    ''' </summary>
    Public Property g1CTGCuitCanjeador() As String
        Set(ByVal value As String)
            ' Empty becomes "0" before the value overwrites the remitente comercial CUIT field.
            If value = "" Then value = "0"
            glCTGCUITRemitenteComercial = value
        End Set
        Get
            Return glCTGCUITRemitenteComercial.ToString
        End Get
    End Property

    ''' <summary>
    ''' The key "g1CTGCuitCanjeador" differs from every other key in this file. This flag stays
    ''' separate even though the CUIT value is shared.
    ''' </summary>
    Public Property g1CTGCuitCanjeadorNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGCuitCanjeador", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCuitCanjeador", 0)
            Else
                g1NoEspecificar("g1CTGCuitCanjeador", 1)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Key "g1CTGCuitCorredor", with the same 2/0/1 mode pattern as the other NO flags.
    ''' </summary>
    Public Property g1CTGCuitCorredorNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGCuitCorredor", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCuitCorredor", 0)
            Else
                g1NoEspecificar("g1CTGCuitCorredor", 1)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Keyed by "g1CTGRemitenteComercialComoProductor". It is independent of the string held in
    ''' gstrCTGremitenteComercialcomoProductor.
    ''' </summary>
    Public Property g1CTGRemitenteComercialComoProductorNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGRemitenteComercialComoProductor", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGRemitenteComercialComoProductor", 0)
            Else
                g1NoEspecificar("g1CTGRemitenteComercialComoProductor", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keyed by "g1CTGRemitenteComercialComoCanjeador". It is independent of
    ''' g1CTGremitenteComercialComoCanjeador's text.
    ''' </summary>
    Public Property g1CTGRemitenteComercialComoCanjeadorNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGRemitenteComercialComoCanjeador", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGRemitenteComercialComoCanjeador", 0)
            Else
                g1NoEspecificar("g1CTGRemitenteComercialComoCanjeador", 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Empty becomes "0", stored in glCTGNumeroCartaPorte, which g1CTGCartaPorte shares.
    ''' </summary>
    Public Property gCTGNumeroCartaPorte() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGNumeroCartaPorte = value
        End Set
        Get
            Return glCTGNumeroCartaPorte.ToString
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGNumeroCartaPorte under the same conversion rule.
    ''' </summary>
    Public Property g1CTGCartaPorte() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGNumeroCartaPorte = value
        End Set
        Get
            Return glCTGNumeroCartaPorte.ToString
        End Get
    End Property
    ''' <summary>
    ''' Flag keyed by "g1CTGCartaPorte".
    ''' </summary>
    Public Property g1CTGCartaPorteNO() As Boolean
        Get
            Return g1NoEspecificar("g1CTGCartaPorte", 2)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                g1NoEspecificar("g1CTGCartaPorte", 0)
            Else
                g1NoEspecificar("g1CTGCartaPorte", 1)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Stores the plate exactly as given, so surrounding spaces are kept.
    ''' </summary>
    Public Property gCTGPatenteVehiculo() As String
        Set(ByVal value As String)
            gstrCTGPatenteVehiculo = value
        End Set
        Get
            Return gstrCTGPatenteVehiculo
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGPatenteVehiculo, also with no trimming.
    ''' </summary>
    Public Property g1CTGPatente() As String
        Set(ByVal value As String)
            gstrCTGPatenteVehiculo = value
        End Set
        Get
            Return gstrCTGPatenteVehiculo
        End Get
    End Property
    ''' <summary>
    ''' Stored verbatim as text, separate from the matching NO flag.
    ''' </summary>
    Public Property g1CTGremitenteComercialComoCanjeador() As String
        Set(ByVal value As String)
            gstrCTGremitenteComercialComoCanjeador = value
        End Set
        Get
            Return gstrCTGremitenteComercialComoCanjeador
        End Get
    End Property
    ''' <summary>
    ''' Stored verbatim into gstrCTGremitenteComercialcomoProductor.
    ''' </summary>
    Public Property g1CTGremitenteComercialComoProductor() As String
        Set(ByVal value As String)
            gstrCTGremitenteComercialcomoProductor = value
        End Set
        Get
            Return gstrCTGremitenteComercialcomoProductor
        End Get
    End Property


    ''' <summary>
    ''' The S variants trim surrounding spaces before storing. gCTGPatenteVehiculo and g1CTGPatente
    ''' store the text as given, and all four write the same field.
    ''' </summary>
    Public Property gCTGPatenteVehiculoS() As String
        Set(ByVal value As String)
            ' For example, "  AB123 " is stored as "AB123". Passing Nothing throws, since Trim is
            ' called on it, whereas gCTGPatenteVehiculo would store Nothing.
            gstrCTGPatenteVehiculo = value.Trim
        End Set
        Get
            Return gstrCTGPatenteVehiculo
        End Get
    End Property
    ''' <summary>
    ''' Trims like gCTGPatenteVehiculoS and writes the same field.
    ''' </summary>
    Public Property g1CTGPatenteS() As String
        Set(ByVal value As String)
            gstrCTGPatenteVehiculo = value.Trim
        End Set
        Get
            Return gstrCTGPatenteVehiculo
        End Get
    End Property
    ''' <summary>
    ''' Empty weight becomes "0" before conversion into glCTGpesoNetoCarga.
    ''' </summary>
    Public Property gCTGPesoNetoCarga() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGpesoNetoCarga = value
        End Set
        Get
            Return glCTGpesoNetoCarga.ToString
        End Get
    End Property
    ''' <summary>
    ''' Alias of gCTGPesoNetoCarga.
    ''' </summary>
    Public Property g1CTGPesoNeto() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGpesoNetoCarga = value
        End Set
        Get
            Return glCTGpesoNetoCarga.ToString
        End Get
    End Property


    ''' <summary>
    ''' Plain Integer store, shared with g1CTGkmARecorrer.
    ''' </summary>
    Public Property g1CTGKmRecorridos() As Integer
        Set(ByVal value As Integer)
            giCTGkmRecorridos = value
        End Set
        Get
            Return giCTGkmRecorridos
        End Get
    End Property

    ''' <summary>
    ''' Passes straight through to g1CTGTurno with no conversion.
    ''' </summary>
    Public Property g1Turno() As String
        Set(ByVal value As String)
            g1CTGTurno = value
        End Set
        Get
            Return g1CTGTurno
        End Get
    End Property


    ''' <summary>
    ''' Stored verbatim; an empty value stays empty.
    ''' </summary>
    Public Property g1PatenteOpcionalUno() As String
        Set(ByVal value As String)
            g1CTGpatenteopcionaluno = value
        End Set
        Get
            Return g1CTGpatenteopcionaluno
        End Get
    End Property
    ''' <summary>
    ''' Stored verbatim into g1ctgpatenteopcionaldos.
    ''' </summary>
    Public Property g1PatenteOpcionalDos() As String
        Set(ByVal value As String)
            g1ctgpatenteopcionaldos = value
        End Set
        Get
            Return g1ctgpatenteopcionaldos
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes giCTGkmRecorridos, the same field as g1CTGKmRecorridos.
    ''' </summary>
    Public Property g1CTGkmARecorrer() As Integer
        Set(ByVal value As Integer)
            ' Writes giCTGkmRecorridos, so a value set here reads back through g1CTGKmRecorridos.
            giCTGkmRecorridos = value
        End Set
        Get
            Return giCTGkmRecorridos
        End Get
    End Property


    ''' <summary>
    ''' Empty or Nothing becomes "0" before conversion, so the getter never returns "".
    ''' </summary>
    Public Property g1CTGCantKilosCartaPore() As String
        Set(ByVal value As String)
            ' For example, "" stores 0 and "30000" stores 30000; the getter then returns "30000".
            If value = "" Then value = "0"
            glCTGCantKilosCartaPorte = value
        End Set
        Get
            Return glCTGCantKilosCartaPorte.ToString
        End Get
    End Property
    ''' <summary>
    ''' Same empty-to-"0" conversion into glCTGEstablecimiento.
    ''' </summary>
    Public Property g1CTGEstablecimiento() As String
        Set(ByVal value As String)
            If value = "" Then value = "0"
            glCTGEstablecimiento = value
        End Set
        Get
            Return glCTGEstablecimiento.ToString
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaTarifaReferencia() As Double
        Get
            ' Exposes the field as it is; no property in this file writes it.
            Return g1nRespuestaCTGtarifaReferencia
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaObervacion() As String
        Get
            Return g1strRespuestaCTGObservacion
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaCartaPorte() As String
        Get
            ' Numeric field rendered with ToString, so an unset value reads as its default's text
            ' rather than "".
            Return g1lRespuestaCTGCartaPorte.ToString
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaCodigoOperacion() As String
        Get
            ' Converted the same way as g1CTGRespuestaCartaPorte.
            Return g1lRespuestaCTGCodigoOperacion.ToString
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuesta() As String
        Get
            ' ToString of g1lRespuestaCTG, the same conversion as the other numeric response
            ' fields.
            Return g1lRespuestaCTG.ToString
        End Get
    End Property

    Public ReadOnly Property g1CTGRespuestaFechaEmision() As String
        Get
            ' Returned as stored text, with no date parsing here.
            Return g1strRespuestaCTGFechaEmision
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaVigenciaDesde() As String
        Get
            Return g1strRespuestaCTGVigenciaDesde
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaVigenciaHasta() As String
        Get
            Return g1strRespuestaCTGVigenciaHasta
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaFecha() As String
        Get
            Return g1strRespuestaCTGFecha
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaControlItemCantidad() As Integer
        Get
            ' The bound that callers should use for g1IndiceItem when reading controls.
            Return g1iRespuestaCTGControlItemCantidad
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaErrorItemCantidad() As Integer
        Get
            ' The bound for g1IndiceItem when reading errors through g1CTGRespuestaError.
            Return g1iRespuestaCTGErrorItemCantidad
        End Get
    End Property
    ''' <summary>
    ''' There is no range check here. g1IndiceItem must already lie between 0 and
    ''' g1CTGRespuestaErrorItemCantidad - 1, otherwise the array access throws instead of returning
    ''' "".
    ''' </summary>
    Public ReadOnly Property g1CTGRespuestaError() As String
        Get
            ' g1IndiceItem is a different index from IndiceItem, which the error properties at the
            ' top of this file use.
            Return ag1RespuestaCTGErrores(g1IndiceItem).descripcion
        End Get
    End Property
    ''' <summary>
    ''' The numbered accessors test the count first and return "" when the entry is absent. This
    ''' differs from g1CTGRespuestaError, which throws.
    ''' </summary>
    Public ReadOnly Property g1CTGRespuestaError1() As String
        Get
            ' The count guard means index 0 is read only when at least one error exists.
            If g1CTGRespuestaErrorItemCantidad > 0 Then Return ag1RespuestaCTGErrores(0).descripcion
            Return ""
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaError2() As String
        Get
            ' Needs at least two errors. With only one, this returns "" even though
            ' g1CTGRespuestaError1 has text.
            If g1CTGRespuestaErrorItemCantidad > 1 Then Return ag1RespuestaCTGErrores(1).descripcion
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' Guarded by the control count. Returns "" when no controls came back.
    ''' </summary>
    Public ReadOnly Property g1CTGRespuestaControlTipo1() As String
        Get
            ' Reads tipo of the first control, or "" when the count is 0.
            If g1CTGRespuestaControlItemCantidad > 0 Then Return ag1RespuestaCTGControles(0).tipo
            Return ""
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaControlDescripcion1() As String
        Get
            ' Same guard as g1CTGRespuestaControlTipo1, reading descripcion.
            If g1CTGRespuestaControlItemCantidad > 0 Then Return ag1RespuestaCTGControles(0).descripcion
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Needs g1IndiceItem to be within 0 to g1CTGRespuestaControlItemCantidad - 1. An out-of-range
    ''' index throws rather than giving "".
    ''' </summary>
    Public ReadOnly Property g1CTGRespuestaControlTipo() As String
        Get
            ' Indexed by g1IndiceItem, the same index that the response error and query row
            ' accessors use.
            Return ag1RespuestaCTGControles(g1IndiceItem).tipo
        End Get
    End Property
    Public ReadOnly Property g1CTGRespuestaControlDescripcion() As String
        Get
            ' Shares g1IndiceItem with g1CTGRespuestaControlTipo, so both describe the same
            ' control.
            Return ag1RespuestaCTGControles(g1IndiceItem).descripcion
        End Get
    End Property
#End Region
#Region "Consulta de CTG Resultados"
    ''' <summary>
    ''' Each row of the query results is picked by g1IndiceItem. None of these accessors check the
    ''' index, so the caller must keep it within the loaded rows; an out-of-range value throws.
    ''' </summary>
    Public ReadOnly Property g1CTGConsultaCartaPorte() As String
        Get
            ' Every accessor in this region reads ag1Consulta at the current g1IndiceItem. Setting
            ' the index once selects one row for all of them.
            Return ag1Consulta(g1IndiceItem).cartaporte
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaTurno() As String
        Get
            ' turno of the selected row.
            Return ag1Consulta(g1IndiceItem).turno
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaCantidadHoras() As Integer
        Get
            ' Integer field of the selected row, returned without conversion.
            Return ag1Consulta(g1IndiceItem).cantidadhoras
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaKmRecorridos() As Integer
        Get
            ' kmrecorridos of the row at g1IndiceItem.
            Return ag1Consulta(g1IndiceItem).kmrecorridos
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaTarifaReferencia() As Double
        Get
            ' Returns the row's tarifaReferenciada member as a Double.
            Return ag1Consulta(g1IndiceItem).tarifaReferenciada
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaCosecha() As String
        Get
            ' cosecha of the selected row.
            Return ag1Consulta(g1IndiceItem).cosecha
        End Get
    End Property


    Public ReadOnly Property g1CTGcanjeadorComoRemitenteComercial() As String
        Get
            ' canjeadorComoRemitenteComercial of the row at g1IndiceItem.
            Return ag1Consulta(g1IndiceItem).canjeadorComoRemitenteComercial
        End Get
    End Property

    Public ReadOnly Property g1CTGcanjeadorComoRemitentProductor() As String
        Get
            ' Reads the row's remitenteComercialProductor member, as the code shows.
            Return ag1Consulta(g1IndiceItem).remitenteComercialProductor
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaImprimeConstante() As String
        Get
            ' imprimeconstante goes through ToString, so a non-string member comes back as its
            ' text form.
            Return ag1Consulta(g1IndiceItem).imprimeconstante.ToString
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaCTG() As String
        Get
            ' ctg of the selected row, returned as a String.
            Return ag1Consulta(g1IndiceItem).ctg
        End Get
    End Property


    Public ReadOnly Property g1CTGConsultaCUITCanjeador() As String
        Get
            ' cuitcanjeador of the row at g1IndiceItem.
            Return ag1Consulta(g1IndiceItem).cuitcanjeador
        End Get
    End Property


    Public ReadOnly Property g1CTGConsultaCUITCorredor() As String
        Get
            ' cuitCorredor of the selected row.
            Return ag1Consulta(g1IndiceItem).cuitCorredor
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaCUITDestino() As String
        Get
            ' cuitdestino of the selected row.
            Return ag1Consulta(g1IndiceItem).cuitdestino
        End Get
    End Property
    Public ReadOnly Property g1CTGConsultaCUITDestinatario() As String
        Get
            ' Reads the member spelled cuitdestintario, as it stands in the row type.
            Return ag1Consulta(g1IndiceItem).cuitdestintario
        End Get
    End Property



#End Region

End Class
