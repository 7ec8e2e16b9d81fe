' Holds the license checks, startup and the property loader and reader behind the API calls.
' iniciar loads the license and stores the mode and credentials. A "limpiar" call to
' senasaCargarPropiedad creates a new xSenasa2022; later calls fill its fields and dictionaries
' from dotted selectors. senasaLeerPropiedad walks a JSON reply (xSenasaRespuesta2022.resultado,
' or text passed in) along a dotted path of up to five segments. The api* functions only forward
' to the senasa* ones. iUltimoNumeroError and strUltimoMensajeError are shared by these calls and
' cleared by several of them.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets
Imports System.Web

Imports System.Web.Script.Serialization
Imports System.Collections.Generic
Imports System.Security.Cryptography.X509Certificates

Partial Public Class pami

    ''' <summary>
    ''' Base addresses for the production and test endpoints of the remote API.
    ''' </summary>
    Private wsagrotraza As String = "https://aps2.senasa.gov.ar/agrotraza/src/api"
    Private wsagrotrazaTest As String = "https://test.senasa.gov.ar/agrotraza/src/api"

    Private strMiUsuario As String = "testwservice"
    Private strMiPassword As String = "<PASSWORD>"

    Private iTLS As Integer = 0

    ''' <summary>
    ''' Requires bit 128 of LicenciaValor, so 130 (10000010) passes and 127 fails. Only the first
    ''' element of asTransacciones is checked. A null array, an empty array or a null gln_origen
    ''' gives False.
    ''' </summary>
    Public ReadOnly Property sLicenciaValida() As Boolean
        Get
            If (128 And LicenciaValor) = 128 Then
                If asTransacciones Is Nothing Then
                    Return False
                End If
                If asTransacciones.Length > 0 Then
                    If asTransacciones(0).gln_origen Is Nothing Then
                        Return False
                    End If
                    ' Accepts the transaction when its origin matches the trimmed LicenciaDatos or
                    ' is empty. Otherwise the destination is tried with the same rule.
                    If asTransacciones(0).gln_origen.Trim = LicenciaDatos.Trim Or asTransacciones(0).gln_origen = "" Then
                        Return True
                    End If
                    If asTransacciones(0).gln_destino.Trim = LicenciaDatos.Trim Or asTransacciones(0).gln_destino = "" Then
                        Return True
                    End If
                    Return False
                End If
                Return False
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The name assignment makes False the result when no Return runs, for example when the tax id
    ''' does not match.
    ''' </summary>
    Public ReadOnly Property senasaLicenciaValida() As Boolean
        Get
            senasaLicenciaValida = False
            ' Licenses whose LicenciaFecha year is before 2022 are rejected before any bit test.
            If LicenciaFecha.Year < 2022 Then
                Return False
            End If
            Dim cCuit As String
            If (128 And LicenciaValor) = 128 Then
                ' With the permission bit set but no request object loaded yet, the license is
                ' accepted.
                If IsNothing(xSenasa2022) Then
                    Return True
                End If
                cCuit = ""
                ' A missing "userTaxId" key or a null parametros throws, and the empty Catch
                ' leaves cCuit as "", so the comparison below decides.
                Try
                    cCuit = xSenasa2022.parametros("userTaxId")
                Catch ex As Exception
                End Try
                ' Spaces and hyphens are stripped before comparing, so "12-345 6" becomes "123456"
                ' and matches a LicenciaDatos of "123456".
                cCuit = cCuit.Replace(" ", "")
                cCuit = cCuit.Replace("-", "")
                If cCuit.Trim = LicenciaDatos.Trim Then
                    Return True
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same tax-id match as senasaLicenciaValida, but without the date check and the permission-bit
    ''' check.
    ''' </summary>
    Public ReadOnly Property senasaLicenciaValida2() As Boolean
        Get
            senasaLicenciaValida2 = False
            If IsNothing(xSenasa2022) Then
                Return True
            End If
            Dim cCuit As String = ""
            Try
                cCuit = xSenasa2022.parametros("userTaxId")
            Catch ex As Exception
            End Try
            cCuit = cCuit.Replace(" ", "")
            cCuit = cCuit.Replace("-", "")
            If cCuit.Trim = LicenciaDatos.Trim Then
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same first-transaction check as sLicenciaValida, but every bit in PermisoWSVSENASA must be
    ''' set in LicenciaValor.
    ''' </summary>
    Public ReadOnly Property vLicenciaValida() As Boolean
        Get
            If (PermisoWSVSENASA And LicenciaValor) = PermisoWSVSENASA Then
                If asTransacciones Is Nothing Then
                    Return False
                End If
                If asTransacciones.Length > 0 Then
                    If asTransacciones(0).gln_origen Is Nothing Then
                        Return False
                    End If
                    If asTransacciones(0).gln_origen.Trim = LicenciaDatos.Trim Or asTransacciones(0).gln_origen = "" Then
                        Return True
                    End If
                    If asTransacciones(0).gln_destino.Trim = LicenciaDatos.Trim Or asTransacciones(0).gln_destino = "" Then
                        Return True
                    End If
                    Return False
                End If
                Return False
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Checks aaTransacciones instead of asTransacciones, gated by every bit of PermisoWSANMAT
    ''' being set.
    ''' </summary>
    Public ReadOnly Property aLicenciaValida() As Boolean
        Get
            If (PermisoWSANMAT And LicenciaValor) = PermisoWSANMAT Then
                If aaTransacciones Is Nothing Then
                    Return False
                End If
                If aaTransacciones.Length > 0 Then
                    If aaTransacciones(0).gln_origen Is Nothing Then
                        Return False
                    End If
                    If aaTransacciones(0).gln_origen.Trim = LicenciaDatos.Trim Or aaTransacciones(0).gln_origen = "" Then
                        Return True
                    End If
                    If aaTransacciones(0).gln_destino.Trim = LicenciaDatos.Trim Or aaTransacciones(0).gln_destino = "" Then
                        Return True
                    End If
                    Return False
                End If
                Return False
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Bit 8 of LicenciaValor gates the check, so 9 (1001) passes and 7 (0111) fails. Then the
    ''' first element of aaTransacciones is matched by origin or destination.
    ''' </summary>
    Public ReadOnly Property pLicenciaValida() As Boolean
        Get
            If (8 And LicenciaValor) = 8 Then
                If aaTransacciones Is Nothing Then
                    Return False
                End If
                If aaTransacciones.Length > 0 Then
                    If aaTransacciones(0).gln_origen Is Nothing Then
                        Return False
                    End If
                    If aaTransacciones(0).gln_origen.Trim = LicenciaDatos.Trim Or aaTransacciones(0).gln_origen = "" Then
                        Return True
                    End If
                    If aaTransacciones(0).gln_destino.Trim = LicenciaDatos.Trim Or aaTransacciones(0).gln_destino = "" Then
                        Return True
                    End If
                    Return False
                End If
                Return False
            End If
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Gives 0 when no Licencia object has been loaded, so callers can read it before iniciar.
    ''' </summary>
    Public ReadOnly Property LicenciaLimite() As Integer
        Get
            If Licencia IsNot Nothing Then
                Return Licencia.Limite
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Also gives 0 without a loaded Licencia.
    ''' </summary>
    Public ReadOnly Property LicenciaUsado() As Integer
        Get
            If Licencia IsNot Nothing Then
                Return Licencia.Usado
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Starts with mode 0, no error and no user. iniciar later replaces these values.
    ''' </summary>
    Sub New()
        iModo = 0 'modo de desarrollo
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strUsuario = ""
    End Sub

    ''' <summary>
    ''' In mode 0 the LeerLicencia result is overwritten with True, so a failed license read does
    ''' not make iniciar return False. In any other mode, iniciar returns what LeerLicencia returns.
    ''' Either way the mode, credentials and a zero timeout are stored, and the error state is
    ''' cleared.
    ''' </summary>
    Public Function iniciar(ByVal iModoFiscal As Integer, ByVal usuario As String, ByVal clave As String, ByVal textoRutaArchivoLicencia As String) As Boolean
        iniciar = True

        If iModoFiscal = 0 Then
            iniciar = LeerLicencia(textoRutaArchivoLicencia)
            iniciar = True
        Else
            iniciar = LeerLicencia(textoRutaArchivoLicencia)
        End If

        iModo = iModoFiscal
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        strUsuario = usuario
        strPassword = clave
        itimeout = 0
    End Function


    ''' <summary>
    ''' Only nTipo 0 is handled; every other type answers "NO".
    ''' </summary>
    Public Function getLicenciaInfo(ByVal nIndice As Integer, ByVal nTipo As Integer) As String
        Dim sResultado As String = ""

        Dim strTexto As String
        strTexto = LicenciaCreacion.Trim
        ' A blank or "hoy" LicenciaCreacion is replaced by the binary digits of LicenciaValor.
        If strTexto = "" Or strTexto = "hoy" Then
            strTexto = Convert.ToString(LicenciaValor, 2)
        End If

        Select Case nTipo

            Case 0
                Dim largo As Integer

                largo = strTexto.Length
                ' nIndice counts from the rightmost character. For "1010", nIndice 1 reads
                ' Chars(2) = "1" and gives "SI". nIndice 4 exceeds the length and gives "NO".
                If (nIndice + 1) > largo Then
                    sResultado = "NO"
                Else
                    sResultado = strTexto.Chars(largo - nIndice - 1)
                    If sResultado = "1" Then
                        sResultado = "SI"
                    Else
                        sResultado = "NO"
                    End If
                End If

            Case Else
                sResultado = "NO"
        End Select
        Return sResultado
    End Function

    Public Function apiCargarPropiedad(cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As Boolean
        Return senasaCargarPropiedad(cTexto, cValor, nIndice, nSubIndice)
    End Function

    ''' <summary>
    ''' "limpiar" in any case resets the error state and replaces xSenasa2022 with a new object. It
    ''' must come before the other loads, which set members of that object.
    ''' </summary>
    Public Function senasaCargarPropiedad(cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As Boolean
        If cTexto.ToUpper = "limpiar".ToUpper Then
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            xSenasa2022 = New senasa2022
            Return True
        End If
        Dim paso1 As String = ""
        Dim paso2 As String = ""
        Dim paso3 As String = ""
        Dim paso4 As String = ""
        Dim subrutina As String = ""
        ' Splits the selector into up to four dot-separated segments. Missing segments stay "",
        ' and text after the fourth dot is dropped.
        cTexto = cTexto.Trim
        subrutina = ""
        senasaCargarPropiedad = True
        Dim indice As Integer
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso1 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso1 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso2 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso2 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso3 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso3 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso4 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso4 = cTexto
            cTexto = ""
        End If
        ' The first segment is uppercased, so the uppercase literals below match any casing the
        ' caller uses.
        Select Case paso1.ToUpper
            Case "qrFormato".ToUpper
                ' Val reads a leading number and yields 0 for text with none. AUTORIZACIONTIPO
                ' uses CInt directly, which throws on text that is not numeric.
                xSenasa2022.qrFormato = CInt(Val(cValor))
            Case "qrtolerancia".ToUpper
                xSenasa2022.qrtolerancia = CInt(Val(cValor))
            Case "qrresolucion".ToUpper
                xSenasa2022.qrresolucion = CInt(Val(cValor))
            Case "qrArchivo".ToUpper
                xSenasa2022.qrArchivo = cValor
            Case "qrCodigoSenasa".ToUpper
                xSenasa2022.qrCodigoSenasa = cValor
            Case "URLSERVIDOR"
                xSenasa2022.cURLservidor = cValor
            Case "URL"
                xSenasa2022.cURL = cValor
            Case "AUTORIZACIONTIPO"
                xSenasa2022.autorizaciontipo = CInt(cValor)
            Case "URLMETODO"
                xSenasa2022.cURLmetodo = cValor
            Case "TIPOMETODO"
                xSenasa2022.cTipoMetodo = cValor
            Case "TIPOCONTENIDO"
                xSenasa2022.tipocontenido = cValor
            Case "PARAMETROS"
                ' Each dictionary is created on first use. Dictionary.Add throws if the same key
                ' is loaded twice without a "limpiar" in between.
                If xSenasa2022.parametros Is Nothing Then
                    xSenasa2022.parametros = New Dictionary(Of String, String)
                End If
                xSenasa2022.parametros.Add(paso2, cValor)
            Case "AUTORIZACION"
                If xSenasa2022.autorizacion Is Nothing Then
                    xSenasa2022.autorizacion = New Dictionary(Of String, String)
                End If
                xSenasa2022.autorizacion.Add(paso2, cValor)
            Case "DATOS"
                If xSenasa2022.datos Is Nothing Then
                    xSenasa2022.datos = New Dictionary(Of String, String)
                End If
                ' With a third segment, the key gets the trimmed nIndice and that segment.
                ' "datos.items.codigo" with nIndice 2 gives "items[2][codigo]"; Str(2) yields "
                ' 2", which is why Trim is applied.
                If paso3 = "" Then
                    xSenasa2022.datos.Add(paso2, cValor)
                Else
                    xSenasa2022.datos.Add(paso2 & "[" & Str(nIndice).Trim & "][" & paso3 & "]", cValor)
                End If
            ' An unknown first segment returns False with a message, and iUltimoNumeroError is
            ' left unchanged.
            Case Else
                senasaCargarPropiedad = False
                strUltimoMensajeError = "valor incorrecto"
        End Select
    End Function
    Public Function apiLeerPropiedad(cMetodo As String, cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As String
        Return senasaLeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
    End Function

    ''' <summary>
    ''' The selector is walked segment by segment over the deserialized JSON, choosing list elements
    ''' by index and dictionary entries by key.
    ''' </summary>
    Public Function senasaLeerPropiedad(cMetodo As String, cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As String

        'cTexto puede ser el nombre del item de la lista o varios items separados por punto
        '1: Opcion.Datos.Baja_indefinido
        senasaLeerPropiedad = ""
        Dim cDatos As String
        ' A non-empty cMetodo is treated as the JSON text to read instead of the stored response.
        If cMetodo = "" Then
            If IsNothing(xSenasaRespuesta2022) Then
                cDatos = ""
            Else
                cDatos = xSenasaRespuesta2022.resultado
            End If
        Else
            cDatos = cMetodo
        End If
        Dim paso1 As String = ""
        Dim paso2 As String = ""
        Dim paso3 As String = ""
        Dim paso4 As String = ""
        Dim paso5 As String = ""
        ' JavaScriptSerializer builds lists as ArrayList and objects as Dictionary(Of String,
        ' Object). The TypeOf tests below rely on this to know which kind of container was
        ' reached.
        Dim js As New JavaScriptSerializer
        cTexto = cTexto.Trim
        senasaLeerPropiedad = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        cMetodo = cMetodo.Trim
        Dim resultadopaso As String
        Dim indice As Integer

        ' Splits into up to five segments in the same way as the loader, one more level deep.
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso1 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso1 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso2 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso2 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso3 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso3 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso4 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso4 = cTexto
            cTexto = ""
        End If
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            paso5 = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            paso5 = cTexto
            cTexto = ""
        End If
        Select Case paso1.ToUpper
            Case "resultado".ToUpper
                ' "resultado" returns the raw response text without parsing.
                senasaLeerPropiedad = xSenasaRespuesta2022.resultado
            Case Else
                resultadopaso = ""
                Dim actualLista As ArrayList = Nothing
                Dim actualDic As Dictionary(Of String, Object) = Nothing
                Dim actualListaDic As Dictionary(Of String, Object) = Nothing
                Dim actualDicLista As ArrayList = Nothing
                Dim actualIndiceTemporal As Integer = 0
                Dim textoActual As String = ""
                Dim actualcapa As Integer = 0
                Dim ultimoTipo As Integer = 0

                ' Walks one segment per pass. For '[{"a":1},{"a":2}]' with "LISTA.a" and nIndice
                ' 1, pass 1 parses the list, picks element 1 and moves into that dictionary. Pass
                ' 2 reads key "a", giving "2".
                For subindaux As Integer = 1 To 5
                    actualListaDic = Nothing
                    actualDicLista = Nothing
                    Select Case subindaux
                        Case 1
                            textoActual = paso1
                            ' resultadopaso looks one segment ahead, so "LISTA.ItemCantidad"
                            ' returns the count of the list itself instead of indexing into it.
                            resultadopaso = paso2
                        Case 2
                            textoActual = paso2
                            resultadopaso = paso3
                        Case 3
                            textoActual = paso3
                            resultadopaso = paso4
                        Case 4
                            textoActual = paso4
                            resultadopaso = paso5
                        Case 5
                            textoActual = paso5
                            resultadopaso = ""
                    End Select
                    ' The first empty segment ends the walk, so shorter selectors stop early.
                    If textoActual = "" Then
                        Exit For
                    End If
                    Select Case textoActual.ToUpper
                        Case "LISTA"
                            ' LISTA and DICCIONARIO parse the data only as the first segment.
                            ' Later they act as markers that are skipped or keep the current
                            ' container.
                            If subindaux = 1 Then
                                Try
                                    actualLista = js.Deserialize(Of ArrayList)(cDatos)
                                    ultimoTipo = 1
                                Catch ex As Exception
                                    iUltimoNumeroError = 2
                                    strUltimoMensajeError = "error en lista: " & textoActual & " posición: " & subindaux.ToString & ex.Message
                                    Exit For
                                End Try

                            End If
                        Case "DICCIONARIO"
                            If subindaux = 1 Then
                                Try

                                    actualDic = js.Deserialize(Of Dictionary(Of String, Object))(cDatos)
                                    ultimoTipo = 2
                                Catch ex As Exception
                                    iUltimoNumeroError = 2
                                    strUltimoMensajeError = "error en diccionario: " & textoActual & " posición: " & subindaux.ToString & " " & ex.Message
                                    Exit For
                                End Try

                            End If
                        Case Else
                            ' A first segment that is neither LISTA nor DICCIONARIO sets error 3,
                            ' because nothing has been parsed yet.
                            If ultimoTipo = 0 Then
                                iUltimoNumeroError = 3
                                strUltimoMensajeError = "error en selector debe ser lista o diccionario" & textoActual & " posición: " & subindaux.ToString
                            End If
                    End Select
                    If UltimoNumeroError = 0 Then
                        If ultimoTipo = 1 Then
                            ' The first list level is indexed with nIndice and every deeper list
                            ' with nSubIndice, so two nested lists below that share one index.
                            If actualcapa = 0 Then
                                actualIndiceTemporal = nIndice
                            Else
                                actualIndiceTemporal = nSubIndice
                            End If 'actualcapa
                            Try

                                ' ItemCantidad as the current segment returns the element count
                                ' and stops the walk.
                                If textoActual.ToUpper = "ItemCantidad".ToUpper Then
                                    senasaLeerPropiedad = actualLista.Count.ToString
                                    Exit For
                                ElseIf textoActual.ToUpper = "DICCIONARIO" Then
                                    Continue For
                                ElseIf textoActual.ToUpper = "ESDICCIONARIO" Then
                                    senasaLeerPropiedad = "NO"
                                ElseIf textoActual.ToUpper = "ESLISTA" Then
                                    senasaLeerPropiedad = "SI"
                                ElseIf resultadopaso.ToUpper = "ItemCantidad".ToUpper Then
                                    senasaLeerPropiedad = actualLista.Count.ToString
                                    Exit For
                                Else

                                    ' An empty list gives "" instead of throwing on the index.
                                    If actualLista.Count > 0 Then
                                        senasaLeerPropiedad = actualLista.Item(actualIndiceTemporal).ToString
                                    Else
                                        senasaLeerPropiedad = ""
                                    End If
                                End If 'textoActual "lista" y "dic"
                                ' Moves into the chosen element when it is itself a list or
                                ' dictionary, so the next segment applies to it.
                                If actualLista.Count > 0 Then
                                    If TypeOf actualLista.Item(actualIndiceTemporal) Is ArrayList Then
                                        ultimoTipo = 1
                                        actualLista = actualLista.Item(actualIndiceTemporal)
                                    ElseIf TypeOf actualLista.Item(actualIndiceTemporal) Is Dictionary(Of String, Object) Then
                                        ultimoTipo = 2
                                        actualDic = actualLista.Item(actualIndiceTemporal)
                                    Else
                                        ' A scalar element under a LISTA or DICCIONARIO marker
                                        ' keeps the current type. Any other scalar sets type 0,
                                        ' which ends further navigation.
                                        If textoActual.ToUpper = "LISTA" Or textoActual.ToUpper = "DICCIONARIO" Then

                                        Else
                                            ultimoTipo = 0
                                        End If
                                    End If 'actuallista.item(x).tipoof
                                End If
                            Catch ex As Exception
                                ' An index out of range or any other failure in the list step sets
                                ' error 44 and stops the walk.
                                iUltimoNumeroError = 44
                                strUltimoMensajeError = "error de datos en lista " & textoActual & ex.Message
                                Exit For
                            End Try

                            ' Counts list levels visited, which decides whether nIndice or
                            ' nSubIndice is used next.
                            actualcapa += 1
                        Else
                            If ultimoTipo = 2 Then
                                Try
                                    ' Mirrors the list branch for dictionaries, except that the
                                    ' segment is used as a key.
                                    If textoActual.ToUpper = "ItemCantidad".ToUpper Then
                                        senasaLeerPropiedad = actualDic.Count.ToString
                                        Exit For
                                    ElseIf textoActual.ToUpper = "LISTA" Then
                                        Continue For
                                    ElseIf textoActual.ToUpper = "ESDICCIONARIO" Then
                                        senasaLeerPropiedad = "SI"
                                    ElseIf textoActual.ToUpper = "ESLISTA" Then
                                        senasaLeerPropiedad = "NO"
                                    ElseIf textoActual.ToUpper = "DICCIONARIO" Then
                                        Continue For
                                    ElseIf resultadopaso.ToUpper = "ItemCantidad".ToUpper Then
                                        senasaLeerPropiedad = actualDic.Count.ToString
                                        Exit For
                                    Else
                                        ' A missing key throws KeyNotFoundException, which the
                                        ' Catch below reports as error 44.
                                        senasaLeerPropiedad = actualDic.Item(textoActual).ToString
                                    End If

                                    If TypeOf actualDic.Item(textoActual) Is ArrayList Then
                                        ultimoTipo = 1
                                        actualLista = actualDic.Item(textoActual)
                                    ElseIf TypeOf actualDic.Item(textoActual) Is Dictionary(Of String, Object) Then
                                        ultimoTipo = 2
                                        actualDic = actualDic.Item(textoActual)
                                    Else
                                        If textoActual.ToUpper = "LISTA" Or textoActual.ToUpper = "DICCIONARIO" Then

                                        Else
                                            ultimoTipo = 0
                                        End If
                                    End If
                                Catch ex As Exception
                                    iUltimoNumeroError = 44
                                    strUltimoMensajeError = "error de datos en diccionario " & textoActual & ex.Message
                                    Exit For
                                End Try
                            Else
                                ' Once a scalar has been reached, only ESLISTA and ESDICCIONARIO
                                ' still answer, both with "NO". Other segments keep the last value
                                ' read.
                                If textoActual.ToUpper = "ESLISTA" Or textoActual.ToUpper = "ESDICCIONARIO" Then
                                    senasaLeerPropiedad = "NO"
                                End If
                            End If
                        End If 'actual lista o diccionario
                    End If 'UltimoNumeroError
                Next
        End Select
    End Function

    ''' <summary>
    ''' Runs the request through senasaEjecutar and returns its result unchanged.
    ''' </summary>
    Public Function apiEjecutar() As Boolean
        Return senasaEjecutar()
    End Function
End Class
