' Turns a string-driven property interface into a remittance document held in arbaremito, submits
' it as a text file over HTTP, and exposes stored service replies back as strings. Callers first
' use rtCargarPropiedad, once per value, to build the header, the remittances and their items.
' They then call rtPresentar, which writes and uploads the file and parses the reply into
' respuestaarba or respuestaarbaerror. sriLeerPropiedad is a separate read path for replies
' already kept by the emit and annul operations. All three report failures through
' iUltimoNumeroError and strUltimoMensajeError rather than by throwing.
Imports System.Runtime.InteropServices
Imports WSAFIPFE.FacturaBis
Imports Microsoft.VisualBasic.ComClassAttribute
Imports System.Xml.Serialization
Imports System.IO
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Net
Imports System.Text

Partial Public Class Factura


    ''' <summary>
    ''' Returns a stored reply string chosen only by cMetodo and the current Modo; the parsed path
    ''' segments feed nothing but the error text.
    ''' </summary>
    Public Function sriLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim bOK As Boolean
        Dim cPropiedad As String = ""
        Dim cOrden As String
        Dim cPropiedad2 As String = ""
        Dim cPropiedad3 As String = ""
        Dim cPropiedad4 As String = ""
        Dim nInt As Integer
        Dim auxnroitem As Object = Nothing

        ' cTexto and cMetodo are dereferenced outside any Try, so passing Nothing for either
        ' throws to the caller instead of setting an error code.
        cTexto = cTexto.Trim().ToUpper()
        cOrden = ""
        cMetodo = cMetodo.ToUpper

        bOK = True
        ' The path is split at dots into at most four upper-cased segments. For example,
        ' "a.b.c.d.e" gives A, B, C and D, and the trailing E is dropped. Missing segments stay as
        ' empty strings.
        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If

        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad2 = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If

        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad3 = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If

        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad4 = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad4 = cTexto
            cTexto = ""
        End If

        ' The method names are matched after upper-casing, so "Emitir" and "SRIEMITIR" both select
        ' this branch. Any other method name matches no case and the function returns an empty
        ' string.
        Select Case cMetodo
            Case "sriEmitir".ToUpper, "emitir".ToUpper
                ' Each mode returns the reply sriEmitir stored for it.
                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad
                            Case Else

                                cOrden = xsriRespueta
                        End Select

                    Catch ex As Exception
                        ' The message joins the exception text, the segments and the index with no
                        ' separators. For example, segments A and B with index 2 give "... error
                        ' propiedadAB2".
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOK = False
                    End Try

                Else

                    Try

                        Select Case cPropiedad
                            Case Else

                                cOrden = xsrirealRespueta
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOK = False
                    End Try

                End If
            ' Mirrors the emit branch, but returns the annulment reply for the active mode.
            Case "sriAnular".ToUpper, "anular".ToUpper

                If Modo = modoFiscal.Test Then
                    Try

                        Select Case cPropiedad
                            Case Else

                                cOrden = xsriRespuestaAnulacion
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOK = False
                    End Try

                Else

                    Try

                        Select Case cPropiedad
                            Case Else

                                cOrden = xsrirealRespuestaAnulacion
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
                        bOK = False
                    End Try

                End If

        End Select

        ' Only the text is returned. bOK is not, so a caller can tell a failure from an empty
        ' reply only by checking iUltimoNumeroError.
        Return cOrden

    End Function

    ''' <summary>
    ''' Sets one value in arbaremito, addressed by a dotted path such as
    ''' "remito.item.&lt;field&gt;". nIndice picks the remittance and nSubIndice picks the item.
    ''' Returns True on success, and False with error 199 on any failure.
    ''' </summary>
    Public Function rtCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean
        ' The reset word is compared before trimming, so " limpiar " with spaces does not clear
        ' the state and is parsed as a path instead.
        If cTexto.ToUpper = "LIMPIAR" Then
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            arbaremito = Nothing
            Return True
        End If

        Dim bOK As Boolean
        Dim cPropiedad As String = ""
        Dim cOrden As String
        Dim cPropiedad2 As String = ""
        Dim cPropiedad3 As String = ""
        Dim cPropiedad4 As String = ""
        Dim nInt As Integer

        ' Same four-segment split as in sriLeerPropiedad. Only the first three segments are used
        ' for addressing.
        cTexto = cTexto.Trim().ToUpper()
        cOrden = ""

        bOK = True
        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If

        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad2 = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If

        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad3 = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If

        nInt = cTexto.IndexOf(".")

        If nInt >= 0 Then
            cPropiedad4 = cTexto.Substring(0, nInt)
            cTexto = cTexto.Substring(nInt + 1)
        Else
            cPropiedad4 = cTexto
            cTexto = ""
        End If

        ' Every failure inside lands in the single handler below. That includes a non-numeric
        ' count, a bad index, an unknown field name (GetField returns Nothing, so FieldType
        ' throws) and a failed conversion.
        Try

            Select Case cPropiedad
                ' Header fields go to arbaremito.cabecera, except the count keyword, which builds
                ' the whole document.
                Case "cabecera".ToUpper, "header".ToUpper

                    Select Case cPropiedad2

                        ' A count replaces arbaremito with a new rtarba, which drops anything
                        ' loaded before it. The count must therefore be set before any header or
                        ' remittance field. A count of zero leaves arbaremito as Nothing.
                        Case "itemcantidad".ToUpper, "cantidad".ToUpper
                            If CType(cValor, Integer) = 0 Then
                                arbaremito = Nothing
                                Exit Select
                            End If


                            Dim nimax As Integer
                            Dim ni As Integer

                            nimax = CType(cValor, Integer)

                            If nimax = 0 Then
                                arbaremito = Nothing
                                Exit Select
                            End If

                            ' Every slot gets a fresh remittance tagged with record type "02", so
                            ' later per-remittance sets find an object at each index from 0 to
                            ' count-1.
                            arbaremito = New rtarba
                            ReDim arbaremito.remito(nimax - 1)

                            For ni = 0 To nimax - 1
                                arbaremito.remito(ni) = New rtarba.rtremito
                                arbaremito.remito(ni).TIPO_REGISTRO = "02"
                            Next

                            ' The footer total is assigned straight from the caller's string, so
                            ' it matches the count as passed.
                            arbaremito.pie.CANTIDAD_TOTAL_REMITOS = cValor

                        Case Else

                            ' When a field name ends in NO and the value is boolean-like, the name
                            ' is rewritten to end in "specified" and the value is inverted. For
                            ' example, "XNO" with "1" becomes field "Xspecified" with "F", and
                            ' "XNO" with "0" gets "T". Any other value leaves the name untouched.
                            If Right(cPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or _
                                                   cValor.ToUpper = "FALSO" Or _
                                                   cValor.ToUpper = "V" Or _
                                                   cValor.ToUpper = "F" Or _
                                                   cValor.ToUpper = "T" Or _
                                                   cValor.ToUpper = "1" Or _
                                                   cValor.ToUpper = "0") Then

                                cPropiedad2 = cPropiedad2.Trim

                                cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) & "specified"


                                If cValor.ToUpper = "VERDADERO" Or
     cValor = "1" Or
     cValor.ToUpper = "V" Or
     cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If

                            End If

                            ' The company CUIT is also copied into strCuit, besides being stored
                            ' in the header field below.
                            If cPropiedad2.ToUpper = "CUIT_EMPRESA" Then
                                Me.strCuit = cValor
                            End If

                            Dim oprop As System.Reflection.FieldInfo
                            ' The lookup is case-insensitive, so the upper-cased segment still
                            ' binds to mixed-case public instance fields, including the rewritten
                            ' "...specified" names.
                            oprop = GetType(rtarba.rtheader).GetField(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                            ' The text is converted according to the field's declared type. For
                            ' example, "12" becomes an Int64 or an Int32, and a non-numeric value
                            ' throws into the handler.
                            Select Case oprop.FieldType.FullName.ToUpper
                                Case "SYSTEM.INT64"
                                    oprop.SetValue(arbaremito.cabecera, CType(cValor, Int64))

                                Case "SYSTEM.INT32"
                                    oprop.SetValue(arbaremito.cabecera, CType(cValor, Int32))

                                ' Decimals are parsed with en-US rules whatever the machine
                                ' culture is. So "1234.56" is one thousand two hundred thirty-four
                                ' and a half, and "1,5" does not read as one and a half.
                                Case "SYSTEM.DECIMAL"
                                    Dim nfi As System.Globalization.NumberFormatInfo
                                    Dim ci As New System.Globalization.CultureInfo("en-US", False)
                                    nfi = ci.NumberFormat
                                    oprop.SetValue(arbaremito.cabecera, Convert.ToDecimal(cValor, nfi))
                                Case "SYSTEM.DATETIME"
                                    ' Dates must be exactly eight digits in yyyyMMdd form; any
                                    ' other layout throws.
                                    oprop.SetValue(arbaremito.cabecera, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing))
                                ' Only VERDADERO, V, T (any case) and "1" give True; every other
                                ' value, including FALSO, gives False.
                                Case "SYSTEM.BOOLEAN"
                                    Dim li_temp As Boolean = False

                                    If cValor.ToUpper = "VERDADERO" Or
                                                  cValor = "1" Or
                                                  cValor.ToUpper = "V" Or
                                                  cValor.ToUpper = "T" Then
                                        li_temp = True
                                    End If

                                    oprop.SetValue(arbaremito.cabecera, li_temp)
                                ' Any unlisted type receives the raw string, which throws if the
                                ' field cannot hold a String.
                                Case Else
                                    oprop.SetValue(arbaremito.cabecera, cValor)
                            End Select

                    End Select

                ' Remittance paths address arbaremito.remito(nIndice), so nIndice must be below
                ' the count set earlier.
                Case "remito".ToUpper, "remitos".ToUpper

                    Select Case cPropiedad2

                        Case "itemcantidad".ToUpper, "cantidad".ToUpper

                            If CType(cValor, Integer) = 0 Then
                                arbaremito = Nothing
                                Exit Select
                            End If

                            Dim nimax As Integer
                            Dim ni As Integer

                            nimax = CType(cValor, Integer)

                            ' Like the header count, this rebuilds the whole document and discards
                            ' the header as well as all remittances.
                            arbaremito = New rtarba
                            ReDim arbaremito.remito(nimax - 1)

                            For ni = 0 To nimax - 1
                                arbaremito.remito(ni) = New rtarba.rtremito
                                arbaremito.remito(ni).TIPO_REGISTRO = "02"
                            Next

                            arbaremito.pie.CANTIDAD_TOTAL_REMITOS = cValor

                        ' Item paths use the third segment as the field and address
                        ' items(nSubIndice) of remittance nIndice.
                        Case "item".ToUpper

                            Select Case cPropiedad3

                                Case "ITEMCANTIDAD"


                                    ' A zero item count clears only the slot at nSubIndice and
                                    ' leaves the items array as it is.
                                    If CType(cValor, Integer) = 0 Then

                                        arbaremito.remito(nIndice).items(nSubIndice) = Nothing

                                        Exit Select
                                    End If

                                    ' ReDim without Preserve discards items already loaded for
                                    ' this remittance. Each new item is tagged with record type
                                    ' "03".
                                    ReDim arbaremito.remito(nIndice).items(CType(cValor, Integer) - 1)

                                    Dim nimax As Integer
                                    Dim ni As Integer

                                    nimax = CType(cValor, Integer)

                                    For ni = 0 To nimax - 1
                                        arbaremito.remito(nIndice).items(ni) = New rtarba.rtremitoitem
                                        arbaremito.remito(nIndice).items(ni).TIPO_REGISTRO = "03"
                                    Next

                                Case Else

                                    ' Same NO-to-specified rewrite and value inversion as for
                                    ' header fields, applied to the item field name.
                                    If Right(cPropiedad3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or _
                                        cValor.ToUpper = "FALSO" Or _
                                        cValor.ToUpper = "V" Or _
                                        cValor.ToUpper = "F" Or _
                                        cValor.ToUpper = "T" Or _
                                        cValor.ToUpper = "1" Or _
                                        cValor.ToUpper = "0") Then

                                        cPropiedad3 = cPropiedad3.Trim

                                        cPropiedad3 = cPropiedad3.Substring(0, cPropiedad3.Length - 2) & "specified"


                                        If cValor.ToUpper = "VERDADERO" Or
     cValor = "1" Or
     cValor.ToUpper = "V" Or
     cValor.ToUpper = "T" Then
                                            cValor = "F"
                                        Else
                                            cValor = "T"
                                        End If

                                    End If

                                    Dim oprop As System.Reflection.FieldInfo

                                    ' The field is resolved on the item type, so a name that
                                    ' exists only on the remittance or the header fails here.
                                    oprop = GetType(rtarba.rtremitoitem).GetField(cPropiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

                                    Select Case oprop.FieldType.FullName.ToUpper
                                        Case "SYSTEM.INT64"
                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), CType(cValor, Int64))

                                        Case "SYSTEM.INT32"
                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), CType(cValor, Int32))
                                        ' Int16 is accepted at item and remittance level but not
                                        ' in the header switch, where such a field would fall to
                                        ' the string case.
                                        Case "SYSTEM.INT16"
                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), CType(cValor, Int16))
                                        Case "SYSTEM.DECIMAL"
                                            Dim nfi As System.Globalization.NumberFormatInfo
                                            Dim ci As New System.Globalization.CultureInfo("en-US", False)
                                            nfi = ci.NumberFormat
                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), Convert.ToDecimal(cValor, nfi))
                                        Case "SYSTEM.DATETIME"
                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing))
                                        Case "SYSTEM.BOOLEAN"
                                            Dim li_temp As Boolean = False
                                            If cValor.ToUpper = "VERDADERO" Or
     cValor = "1" Or
     cValor.ToUpper = "V" Or
     cValor.ToUpper = "T" Then
                                                li_temp = True
                                            End If

                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), li_temp)
                                        Case Else
                                            oprop.SetValue(arbaremito.remito(nIndice).items(nSubIndice), cValor)
                                    End Select
                            End Select

                        ' Any other second segment is taken as a field of the remittance at
                        ' nIndice.
                        Case Else

                            If Right(cPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or _
                                        cValor.ToUpper = "FALSO" Or _
                                        cValor.ToUpper = "V" Or _
                                        cValor.ToUpper = "F" Or _
                                        cValor.ToUpper = "T" Or _
                                        cValor.ToUpper = "1" Or _
                                        cValor.ToUpper = "0") Then

                                cPropiedad2 = cPropiedad2.Trim

                                cPropiedad2 = cPropiedad2.Substring(0, cPropiedad2.Length - 2) & "specified"


                                If cValor.ToUpper = "VERDADERO" Or
     cValor = "1" Or
     cValor.ToUpper = "V" Or
     cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If

                            End If

                            Dim oprop As System.Reflection.FieldInfo

                            ' The field is resolved on the remittance type, with the same
                            ' case-insensitive binding.
                            oprop = GetType(rtarba.rtremito).GetField(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)

                            Select Case oprop.FieldType.FullName.ToUpper
                                Case "SYSTEM.INT64"
                                    oprop.SetValue(arbaremito.remito(nIndice), CType(cValor, Int64))

                                Case "SYSTEM.INT32"
                                    oprop.SetValue(arbaremito.remito(nIndice), CType(cValor, Int32))
                                Case "SYSTEM.INT16"
                                    oprop.SetValue(arbaremito.remito(nIndice), CType(cValor, Int16))
                                Case "SYSTEM.DECIMAL"
                                    Dim nfi As System.Globalization.NumberFormatInfo
                                    Dim ci As New System.Globalization.CultureInfo("en-US", False)
                                    nfi = ci.NumberFormat
                                    oprop.SetValue(arbaremito.remito(nIndice), Convert.ToDecimal(cValor, nfi))
                                Case "SYSTEM.DATETIME"
                                    oprop.SetValue(arbaremito.remito(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing))
                                Case "SYSTEM.BOOLEAN"
                                    Dim li_temp As Boolean = False
                                    If cValor.ToUpper = "VERDADERO" Or
     cValor = "1" Or
     cValor.ToUpper = "V" Or
     cValor.ToUpper = "T" Then
                                        li_temp = True
                                    End If

                                    oprop.SetValue(arbaremito.remito(nIndice), li_temp)

                                Case Else
                                    oprop.SetValue(arbaremito.remito(nIndice), cValor)


                            End Select

                    End Select
            End Select

        Catch ex As Exception
            ' Error 199 covers every load failure, and the message carries the concatenated
            ' segments and nIndice for locating the bad call.
            iUltimoNumeroError = 199
            strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad2 & cPropiedad3 & cPropiedad4 & nIndice.ToString
            bOK = False
        End Try

        Return bOK

    End Function

    ''' <summary>
    ''' Writes the loaded document to a file under cCarpeta, uploads it as multipart form data, and
    ''' parses the reply. Returns True only when the HTTP exchange completed, and reports problems
    ''' through the error fields.
    ''' </summary>
    Public Function rtPresentar(ByVal cCarpeta As String) As Boolean
        ' The error and reply state from any earlier call is cleared so that stale values cannot
        ' be mistaken for this call's result.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strUltimaRespuestaXML = ""
        rtstrRespuesta = ""

        Me.respuestaarba = Nothing
        Me.respuestaarbaerror = Nothing

        Dim bOK As Boolean = False
        Dim cnombrearchXMLSinFirmar As String
        Dim dFEmis As DateTime
        Dim cURLservicio As String


        ' An optional XML copy of the first remittance is written for inspection. A write failure
        ' is recorded in strArchivoXMLError and does not stop the submission.
        If Me.ArchivoXMLEnviado <> "" Then

            Try
                Dim xs As New XmlSerializer(GetType(rtarba.rtremito))
                Using sw As New StreamWriter(Me.ArchivoXMLEnviado)
                    ' Only remito(0) is serialized here, so other remittances do not appear in
                    ' this copy.
                    xs.Serialize(sw, arbaremito.remito(0))
                End Using


            Catch ex As Exception
                strArchivoXMLError = ex.Message
            End Try
        End If

        ' The file name is built by plain concatenation, so cCarpeta must end with a path
        ' separator. With cuit C, planta P, puerta Q, date D and version V, the name is
        ' "TB_C_PQ_D_V.txt". This line throws to the caller if arbaremito is Nothing.
        cnombrearchXMLSinFirmar = cCarpeta & "TB_" & cuit & "_" & arbaremito.cabecera.planta & arbaremito.cabecera.puerta & "_" &
            arbaremito.remito(0).FECHA_EMISION & "_" & arbaremito.cabecera.version & ".txt"
        ' The upload below reads the file at this same path, so it must exist after
        ' rtGenerarArchivo succeeds. A failure there ends the call with False.
        bOK = rtGenerarArchivo(cnombrearchXMLSinFirmar)

        If bOK = False Then
            Return False
        End If

        If Modo = modoFiscal.Test Then
            cURLservicio = rtDireccionServicioTest
        Else
            cURLservicio = rtDireccionServicio
        End If

        ' FECHA_EMISION must be in yyyyMMdd form. The parse sits outside any Try, so a bad date
        ' throws out of rtPresentar.
        dFEmis = DateTime.ParseExact(arbaremito.remito(0).FECHA_EMISION, "yyyyMMdd", Nothing)

        ' Test mode skips the licence check. Otherwise both the licence flag and the date check
        ' against the emission date must pass, or the call ends with error 6.
        If (rtLicenciaValida And LicenciaFechaValida(dFEmis)) Or Modo = modoFiscal.Test Then
            'si esta autorizado seguir
        Else
            iUltimoNumeroError = 6
            strUltimoMensajeError = "licencia no válida: " & LicenciaDatos & " " & LicenciaHasta.ToString
            Return False
        End If


        Try
            ' A random file name serves as the multipart boundary string.
            Dim boundary As String = Path.GetRandomFileName()
            Dim builder As StringBuilder = New StringBuilder()
            builder.AppendLine(String.Concat("--", boundary))
            ' The user part carries cuit, and the password part carries the value of
            ' RutaArchivoCertificado.
            builder.AppendLine("Content-Disposition: form-data; name=""user"";")
            builder.AppendLine()
            builder.AppendLine(cuit)
            builder.AppendLine(String.Concat("--", boundary))
            builder.AppendLine("Content-Disposition: form-data; name=""password"";")
            builder.AppendLine()
            builder.AppendLine(RutaArchivoCertificado)


            builder.AppendLine(String.Concat("--", boundary))
            ' The file part declares only the bare file name, not the folder.
            builder.Append("Content-Disposition: form-data; name=""file"";")
            builder.AppendFormat("filename=""{0}""",
            Path.GetFileName(cnombrearchXMLSinFirmar))
            builder.AppendLine()
            builder.AppendLine("Content-Type: application/octet-stream")
            builder.AppendLine()

            ' The header is UTF-8 and the footer is ASCII. The footer starts with CRLF so that the
            ' closing boundary begins on its own line after the file bytes.
            Dim header As Byte() = Encoding.UTF8.GetBytes(builder.ToString())
            Dim footer As Byte() = Encoding.ASCII.GetBytes(String.Concat(vbCrLf & "--", boundary, "--" & vbCrLf))

            Dim httpRequest As HttpWebRequest = CType(WebRequest.Create(cURLservicio), HttpWebRequest)
            httpRequest.ContentType = String.Concat("multipart/form-data; boundary=", boundary)
            ' ContentLength is declared up front, so it must equal the header, file and footer
            ' bytes written below, or the request fails.
            httpRequest.ContentLength = header.Length + New FileInfo(cnombrearchXMLSinFirmar).Length + footer.Length
            httpRequest.Method = "POST"


            ' Header, file and footer are written in that order to match the declared length and
            ' the multipart layout.
            Using contentStream As Stream = httpRequest.GetRequestStream()
                contentStream.Write(header, 0, header.Length)
                Dim buffer As Byte() = My.Computer.FileSystem.ReadAllBytes(cnombrearchXMLSinFirmar)
                contentStream.Write(buffer, 0, buffer.Length)
                contentStream.Write(footer, 0, footer.Length)
            End Using

            ' make the request and get the response
            Using httpResponse As HttpWebResponse = CType(httpRequest.GetResponse(), HttpWebResponse)
                ' The whole reply body is kept in rtstrRespuesta. A non-success HTTP status makes
                ' GetResponse throw, which leaves the reply empty.
                Using reader As New StreamReader(httpResponse.GetResponseStream())
                    Me.rtstrRespuesta = reader.ReadToEnd()
                End Using
            End Using
            ' Success here means only that the exchange completed. Whether the service accepted
            ' the file shows in the parsed reply.
            bOK = True


        Catch ex As Exception
            ' Network and protocol failures get error 99. Parsing still runs below and leaves both
            ' reply objects as Nothing when nothing was received.
            iUltimoNumeroError = 99
            strUltimoMensajeError = ex.Message
        End Try

        ' The reply is tried first as an acceptance document and then as an error document. Each
        ' failure is swallowed, so usually only the matching one ends up non-Nothing.
        Try
            Dim xs As New XmlSerializer(GetType(TBCOMPROBANTE))
            Dim codificador As New System.Text.ASCIIEncoding()
            ' ASCII encoding turns any non-ASCII character in the reply into '?' before parsing.
            Dim byteArray As Byte() = codificador.GetBytes(Me.rtstrRespuesta)
            Dim ms As New MemoryStream(byteArray)

            Me.respuestaarba = CType(xs.Deserialize(ms), TBCOMPROBANTE)
        Catch ex As Exception
        End Try

        Try
            Dim xs As New XmlSerializer(GetType(TBError))
            Dim codificador As New System.Text.ASCIIEncoding()
            Dim byteArray As Byte() = codificador.GetBytes(Me.rtstrRespuesta)
            Dim ms As New MemoryStream(byteArray)

            Me.respuestaarbaerror = CType(xs.Deserialize(ms), TBError)
        Catch ex As Exception
        End Try

        ' The received copy is written only when a sent-file path is set. Its text comes from
        ' rtRespuesta, and a write failure is kept in strArchivoXMLError.
        If Me.ArchivoXMLEnviado <> "" Then

            Try
                System.IO.File.WriteAllText(ArchivoXMLRecibido, rtRespuesta)
            Catch ex As Exception
                strArchivoXMLError = ex.Message
            End Try

        End If

        ' True means the HTTP exchange completed. The caller should still inspect respuestaarba
        ' and respuestaarbaerror for the outcome.
        Return bOK

    End Function

End Class
