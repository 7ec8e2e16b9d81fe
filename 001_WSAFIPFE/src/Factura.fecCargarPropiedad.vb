' Fills in the request object for accepting a current-account document, one value per call. Each
' call takes a dotted path and a text value and writes the value into the member that the path
' names. The path is split into up to four upper-cased segments, which choose a member, a
' sub-member and an extra selector. The value is converted according to the target member's
' runtime type. Modo decides whether the test object (WSAFIPFEC.FECTest types) or the production
' object (afipFEC types) is written, and callers must size array groups with ITEMCANTIDAD before
' writing indexed entries.
Option Strict Off
Option Explicit On
Imports System.Xml.Serialization

Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System
Imports System.Security.Cryptography
Imports afipwsfe2
Imports WSAFIPFE.afipwsbfe16
Imports System.Globalization
Imports MySql.Data.MySqlClient

Partial Public Class Factura

    ''' <summary>
    ''' Returns True when the value was stored or the objects were reset. Returns False when any
    ''' exception is raised inside the chosen branch; iUltimoNumeroError is then 199 and
    ''' strUltimoMensajeError holds the exception text. Writes made before a failure are not undone,
    ''' so a failed call can leave a newly created sub-object in place. nIndice picks the entry in
    ''' the repeated groups and is ignored by the single-object members.
    ''' </summary>
    Public Function fecCargarPropiedad(cTexto As String, cValor As String, nIndice As Int32, nSubIndice As Int32) As Boolean
        'Funcion que carga valores genericos a las propiedades de los objetos
        ' si se envia el texto "limpiar" el objeto se limpia
        ' el objeto se envia en el texto, con notacion .xxx.zzz o en forma consecutiva xxxzzz
        ' si existe la propiedad xxxNO se interpreta que el tipo de propiedad ya fue especificado y es spesified
        ' si existe la propiedad xxxspesified se modifica el valor para que sea especificada 
        ' nIndice para campos en tablas   
        ' xxx.AQUITIPO.yyy donde aquitipo puede ser Item , Item1 , ItemElementName 
        ' o aqui directamente el tipo de datos
        'y extension si es array@longitud termina en valores-1 o cantidad donde es la cantidad de elementos
        ' para eliminar el arreglo se especifica 0
        ' donde campo es un simplificador de valores para completar comunmente los mismos valores 

        Dim cObjeto As String = ""
        ' Second path segment. For the array groups it is either ITEMCANTIDAD or the member name
        ' inside one entry; for idctacte it chooses between CODCTACTE and IDCOMPROBANTE.
        Dim cCampo As String = ""
        ' Third path segment. It is read only where a second-level choice is needed: the
        ' IdComprobante parts under idctacte, the idNota parts, and the S or N flag under
        ' aceptada.
        Dim cExtension As String = ""
        ' Fourth path segment, which is only echoed in the failure message built in the Catch
        ' blocks.
        Dim cTmp As String = ""
        ' Starts True once past the reset check and is flipped to False only by a Catch block.
        Dim lRetorno As Boolean

        ' The reset check compares the raw text before any trimming, so a text with surrounding
        ' spaces is not treated as a reset and falls through to the normal lookup. A Nothing
        ' cTexto throws here, outside any Try, so the exception reaches the caller instead of
        ' setting error 199.
        If cTexto.ToUpper = "LIMPIAR" Then
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Both objects are replaced whatever Modo is. Every member and array loaded earlier is
            ' dropped, so arrays sized by a previous ITEMCANTIDAD must be sized again after a
            ' reset.
            xfecAceptarCtaCte = New xAceptarCtaCte
            xfecRealAceptarCtaCte = New xRealAceptarCtaCte
            Return True
        End If

        ' Because the path is upper-cased here, every later Select Case compares against
        ' upper-cased literals. The reflection lookups depend on IgnoreCase to find the mixed-case
        ' member names. cValor is left untouched, so value comparisons apply ToUpper where they
        ' need it.
        cTexto = cTexto.Trim.ToUpper
        cTmp = ""

        lRetorno = True
        ' Each of the four blocks below peels off the text up to the next dot and keeps the rest.
        ' For "idctacte.IdComprobante.nroCmp" the segments become IDCTACTE, IDCOMPROBANTE and
        ' NROCMP, and cTmp is empty. A path with no dot puts everything in cObjeto and leaves the
        ' other three empty.
        Dim indice As Integer = cTexto.IndexOf(".")
        
        If indice >= 0 Then
            cObjeto = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            cObjeto = cTexto
            cTexto = ""
        End If
        
        ' When the first block consumed the whole text, cTexto is empty here, IndexOf returns -1
        ' and cCampo becomes the empty string, not Nothing.
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            cCampo = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            cCampo = cTexto
            cTexto = ""
        End If

        
        ' Same peeling step for the third segment. Only the idctacte, idnota and aceptada branches
        ' look at the result.
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            cExtension = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            cExtension = cTexto
            cTexto = ""
        End If
        
        ' Last peeling step. Any text after a fourth dot stays in cTexto and is never read, so
        ' deeper paths are silently truncated to four segments.
        indice = cTexto.IndexOf(".")
        If indice >= 0 Then
            cTmp = cTexto.Substring(0, indice)
            cTexto = cTexto.Substring(indice + 1)
        Else
            cTmp = cTexto
            cTexto = ""
        End If

        ' Test mode writes xfecAceptarCtaCte with WSAFIPFEC.FECTest types. Every other Modo value
        ' writes xfecRealAceptarCtaCte with afipFEC types. The two branches mirror each other case
        ' for case, except that the production one also handles informarCBU and informarCBUNO.
        If Me.Modo = modoFiscal.Test Then
            Try

                ' cObjeto is already upper case, so the extra ToUpper here and on each literal
                ' only keeps both sides in the same form. Names not listed fall to the generic
                ' field lookup at the end.
                Select Case cObjeto.ToUpper

                    Case "ctacomitente".ToUpper
                        ' The sub-object is created on first use. Later calls with the same first
                        ' segment keep filling the same instance rather than replacing it.
                        If IsNothing(xfecAceptarCtaCte.ctacomitente) Then
                            xfecAceptarCtaCte.ctacomitente = New WSAFIPFEC.FECTest.CuentaEnAgenteType
                        End If


                        'si es especifica el tipo opr separado o directo datos
                        If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                        (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                            cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            'xxxNO = confiemmrsi
                            cCampo = cCampo.Trim
                            ' The "NO" suffix turns a request about presence into the matching
                            ' specified flag, with the sense inverted. For "ctacomitente.xxxNO"
                            ' with value "V", cCampo becomes "XXXspecified" and cValor "F", which
                            ' stores False. With "0" or "FALSO" it stores True. If the value is
                            ' not one of the seven boolean tokens, the name keeps its NO ending
                            ' and is looked up as it is.
                            cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' The lookup is case-insensitive and public-only. If no property matches,
                        ' GetProperty returns Nothing and the PropertyType access below throws, so
                        ' the Catch records error 199 and the call returns False.
                        Dim CtacomitentePropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.CuentaEnAgenteType).GetProperty(
                            cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        ' The conversion is chosen from the property's full type name. Only the
                        ' six listed types are converted. Any other type (an enum, a nullable
                        ' value, an array) receives the raw string, and SetValue throws unless the
                        ' property accepts a string.
                        Select Case CtacomitentePropiedad.PropertyType.FullName.ToUpper

                            Case "SYSTEM.INT64"
                                ' CLng, CInt and CShort follow the Visual Basic conversion rules.
                                ' Non-numeric text raises InvalidCastException and a value outside
                                ' the target range raises OverflowException; both end in the Catch
                                ' with error 199.
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                ' A fixed en-US format makes the dot the decimal separator on any
                                ' machine culture. "1234.56" becomes 1234.56, while "1234,56" is
                                ' read with the comma as a thousands separator and becomes 123456.
                                Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                            Case "SYSTEM.DATETIME"
                                ' The date must be exactly eight digits in year, month, day order
                                ' with no separators. Any other shape throws FormatException,
                                ' which the Catch turns into error 199. The Nothing provider means
                                ' the current culture, which has no effect on a digits-only
                                ' pattern.
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                ' Only VERDADERO, V, T and 1 give True. FALSO, F, 0, S, SI and any
                                ' other text give False, so a mistyped value quietly stores False
                                ' instead of failing.
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, lValor, Nothing)
                            Case Else
                                ' Strings and any type not listed above receive cValor unchanged,
                                ' with its original case and spacing.
                                CtacomitentePropiedad.SetValue(xfecAceptarCtaCte.ctacomitente, cValor, Nothing)

                        End Select

                    ' Same lazy creation and reflection path as ctacomitente, aimed at the
                    ' document identifier. The instance created here is the one that
                    ' idctacte.IdComprobante later links into idctacte.Item.
                    Case "idComprobante".ToUpper
                        If IsNothing(xfecAceptarCtaCte.idComprobante) Then
                            xfecAceptarCtaCte.idComprobante = New WSAFIPFEC.FECTest.IdComprobanteType
                        End If

                        'si es especifica el tipo opr separado o directo datos
                        If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                        (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                            cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            'xxxNO = confiemmrsi
                            cCampo = cCampo.Trim
                            cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' Uses the same case-insensitive lookup as above. The name comes from
                        ' cCampo after any NO-to-specified rewrite, so "idComprobante.xxxNO" with
                        ' "1" looks up XXXspecified and stores False.
                        Dim IdComprobantePropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.IdComprobanteType).GetProperty(
                            cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        Select Case IdComprobantePropiedad.PropertyType.FullName.ToUpper

                            Case "SYSTEM.INT64"
                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)
                            Case "SYSTEM.DATETIME"
                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, lValor, Nothing)
                            Case Else

                                IdComprobantePropiedad.SetValue(xfecAceptarCtaCte.idComprobante, cValor, Nothing)

                        End Select

                    ' idctacte holds either a numeric account code or a document identifier in its
                    ' Item member, chosen by the second segment. Any other second segment matches
                    ' no case and the call succeeds without changing anything.
                    Case "idctacte".ToUpper

                        Select Case cCampo.ToUpper

                            Case "codctacte".ToUpper
                                ' A new IdCtaCteType is created on every CODCTACTE call. Its Item
                                ' receives the number as a Long, replacing any document identifier
                                ' linked there earlier.
                                xfecAceptarCtaCte.idctacte = New WSAFIPFEC.FECTest.IdCtaCteType
                                xfecAceptarCtaCte.idctacte.Item = CLng(cValor)
                            ' This branch fills one part of the shared idComprobante, named by the
                            ' third segment, and then points idctacte.Item at it. idctacte must
                            ' already exist from a CODCTACTE call; otherwise the part is stored
                            ' but assigning Item throws, and the call returns False.
                            Case "IdComprobante".ToUpper
                                If IsNothing(xfecAceptarCtaCte.idComprobante) Then
                                    xfecAceptarCtaCte.idComprobante = New WSAFIPFEC.FECTest.IdComprobanteType
                                End If

                                Select Case cExtension.ToUpper
                                    Case "codTipoCmp".ToUpper
                                        xfecAceptarCtaCte.idComprobante.codTipoCmp = CShort(cValor)
                                    Case "CUITEmisor".ToUpper
                                        xfecAceptarCtaCte.idComprobante.CUITEmisor = CLng(cValor)
                                    Case "nroCmp".ToUpper
                                        xfecAceptarCtaCte.idComprobante.nroCmp = CLng(cValor)
                                    Case "ptoVta".ToUpper
                                        xfecAceptarCtaCte.idComprobante.ptoVta = CInt(cValor)
                                End Select
                                ' Item refers to the same instance as
                                ' xfecAceptarCtaCte.idComprobante. Later writes through the
                                ' idComprobante path therefore also show up under idctacte without
                                ' another call.
                                xfecAceptarCtaCte.idctacte.Item = xfecAceptarCtaCte.idComprobante

                        End Select
                    ' TOT and PAR (or PARCIAL) map to the named enum members. Any other text is
                    ' converted with CInt and stored as the enum's underlying number, which Option
                    ' Strict Off allows. Text that is not numeric throws and ends as error 199.
                    Case "tipocancelacion".ToUpper
                        'enum
                        Select Case cValor.ToUpper
                            Case "TOT" : xfecAceptarCtaCte.tipoCancelacion = WSAFIPFEC.FECTest.TipoCancelacionSimpleType.TOT
                            Case "PAR", "PARCIAL" : xfecAceptarCtaCte.tipoCancelacion = WSAFIPFEC.FECTest.TipoCancelacionSimpleType.PAR
                            Case Else : xfecAceptarCtaCte.tipoCancelacion = CInt(cValor)
                        End Select

                    ' motivorechazo is a repeated group. "motivorechazo.ITEMCANTIDAD" sizes it,
                    ' and every other second segment names a member of entry nIndice.
                    Case "motivorechazo".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the array entirely rather than leaving it
                                ' empty. Indexed writes after that throw until the group is sized
                                ' again.
                                If CInt(cValor) = 0 Then
                                    xfecAceptarCtaCte.motivoRechazo = Nothing
                                Else
                                    ' For a count of 3, ReDim with upper bound 2 gives entries 0
                                    ' to 2, and the loop fills each with a new instance so
                                    ' reflection has an object to write into. There is no
                                    ' Preserve, so sizing again throws away every entry already
                                    ' filled.
                                    ReDim xfecAceptarCtaCte.motivoRechazo(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecAceptarCtaCte.motivoRechazo(i) = New WSAFIPFEC.FECTest.MotivoRechazoType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup targets the entry type, not the array. nIndice must
                                ' lie between 0 and the count minus 1; otherwise the indexed
                                ' access throws IndexOutOfRangeException and the Catch reports
                                ' error 199.
                                Dim motivorechazopropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.MotivoRechazoType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case motivorechazopropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        ' The third SetValue argument is Nothing because the
                                        ' member is a plain property. The array index is applied
                                        ' to the target object, not passed to SetValue.
                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), lValor, Nothing)
                                    Case Else

                                        motivorechazopropiedad.SetValue(xfecAceptarCtaCte.motivoRechazo(nIndice), cValor, Nothing)

                                End Select


                        End Select

                    ' This group follows the motivorechazo pattern: ITEMCANTIDAD builds fresh
                    ' entries, and every other name writes into entry nIndice through reflection.
                    Case "arrayAjustesOperacion".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecAceptarCtaCte.arrayAjustesOperacion = Nothing
                                Else
                                    ' Sizing must come before any entry writes. Writing
                                    ' "arrayAjustesOperacion.xxx" while the array is Nothing
                                    ' throws NullReferenceException, which is reported as error
                                    ' 199.
                                    ReDim xfecAceptarCtaCte.arrayAjustesOperacion(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecAceptarCtaCte.arrayAjustesOperacion(i) = New WSAFIPFEC.FECTest.AjusteOperacionType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The entry type's properties are looked up case-insensitively. An
                                ' entry member that is itself a complex type falls into the
                                ' raw-string branch below and cannot be set through this path.
                                Dim ajusteoperacionpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.AjusteOperacionType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case ajusteoperacionpropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), lValor, Nothing)
                                    Case Else

                                        ajusteoperacionpropiedad.SetValue(xfecAceptarCtaCte.arrayAjustesOperacion(nIndice), cValor, Nothing)

                                End Select


                        End Select

                    ' Besides ITEMCANTIDAD and the generic reflection path, this group has two
                    ' special second segments. IDNOTA fills the nested identifier, and ACEPTADA
                    ' sets the S/N flag of entry nIndice.
                    Case "arrayconfirmarNotasDC".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecAceptarCtaCte.arrayconfirmarNotasDC = Nothing
                                Else
                                    ' Each entry starts as a new ConfirmarNotaDCType with no
                                    ' idNota. The IDNOTA branch below creates that identifier on
                                    ' first use.
                                    ReDim xfecAceptarCtaCte.arrayconfirmarNotasDC(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(i) = New WSAFIPFEC.FECTest.ConfirmarNotaDCType
                                    Next
                                End If

                            Case "idnota".ToUpper

                                ' The identifier of entry nIndice is created lazily, so the four
                                ' parts can be set in separate calls in any order. A third segment
                                ' not listed below still leaves the new empty identifier in place.
                                If IsNothing(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota) Then
                                    xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota = New WSAFIPFEC.FECTest.IdComprobanteType
                                End If

                                ' The part name comes from the third segment. For example,
                                ' "arrayconfirmarNotasDC.idnota.nroCmp" with nIndice 1 stores
                                ' CLng(cValor) in the nroCmp of entry 1.
                                Select Case cExtension.ToUpper
                                    Case "ptoVta".ToUpper
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.ptoVta = CInt(cValor)
                                    Case "nroCmp".ToUpper
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.nroCmp = CLng(cValor)
                                    Case "CUITEmisor".ToUpper
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.CUITEmisor = CLng(cValor)
                                    Case "codTipoCmp".ToUpper
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.codTipoCmp = CShort(cValor)
                                End Select

                            ' The flag is taken from the third path segment, not from cValor.
                            ' "arrayconfirmarNotasDC.aceptada.S" sets S whatever value is passed,
                            ' and a third segment other than S or N leaves acepta unchanged.
                            Case "aceptada".ToUpper
                                Select Case cExtension.ToUpper
                                    Case "N".ToUpper
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).acepta = WSAFIPFEC.FECTest.SiNoSimpleType.N
                                    Case "S".ToUpper
                                        xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice).acepta = WSAFIPFEC.FECTest.SiNoSimpleType.S
                                End Select
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The generic path for this group ends here, after IDNOTA and
                                ' ACEPTADA have been handled by name. Other member names of the
                                ' entry pass through the same NO rewrite and type dispatch as the
                                ' other groups.
                                Dim confirmarNotasDCpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.ConfirmarNotaDCType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case confirmarNotasDCpropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), lValor, Nothing)
                                    Case Else

                                        confirmarNotasDCpropiedad.SetValue(xfecAceptarCtaCte.arrayconfirmarNotasDC(nIndice), cValor, Nothing)

                                End Select


                        End Select
                        
                    ' Both spellings of the first segment reach the same array member, whose name
                    ' on the object is arrayFromasCancelacion.
                    Case "arrayFromasCancelacion".ToUpper, "arrayFormasCancelacion".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecAceptarCtaCte.arrayFromasCancelacion = Nothing
                                Else
                                    ' Entries are CodigoDescripcionType instances, created empty
                                    ' for each index from 0 to the count minus 1.
                                    ReDim xfecAceptarCtaCte.arrayFromasCancelacion(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecAceptarCtaCte.arrayFromasCancelacion(i) = New WSAFIPFEC.FECTest.CodigoDescripcionType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Entry members are set by name through reflection. For example,
                                ' "arrayFormasCancelacion.xxx" with nIndice 0 writes into the
                                ' first entry created by ITEMCANTIDAD.
                                Dim arrayFromasCancelacionpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.CodigoDescripcionType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case arrayFromasCancelacionpropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), lValor, Nothing)
                                    Case Else

                                        arrayFromasCancelacionpropiedad.SetValue(xfecAceptarCtaCte.arrayFromasCancelacion(nIndice), cValor, Nothing)

                                End Select


                        End Select

                    ' Same repeated-group handling, with RetencionType entries. Amounts in these
                    ' entries go through the en-US decimal conversion.
                    Case "arrayRetenciones".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecAceptarCtaCte.arrayRetenciones = Nothing
                                Else
                                    ' ReDim replaces the whole array, so every retention must be
                                    ' sized before any entry is filled, and sizing again clears
                                    ' what was already written.
                                    ReDim xfecAceptarCtaCte.arrayRetenciones(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecAceptarCtaCte.arrayRetenciones(i) = New WSAFIPFEC.FECTest.RetencionType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A decimal member of a retention entry is read with the dot as
                                ' the decimal separator. Writing "150.75" at nIndice 0 stores
                                ' 150.75 in entry 0.
                                Dim arrayRetencionespropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFEC.FECTest.RetencionType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case arrayRetencionespropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), lValor, Nothing)
                                    Case Else

                                        arrayRetencionespropiedad.SetValue(xfecAceptarCtaCte.arrayRetenciones(nIndice), cValor, Nothing)

                                End Select


                        End Select


                    Case "tipocancelacion".ToUpper
                        'enum
                        Select Case cValor.ToUpper
                            Case "PAR", "PARCIAL"
                                xfecAceptarCtaCte.tipoCancelacion = WSAFIPFEC.FECTest.TipoCancelacionSimpleType.PAR
                            Case Else
                                xfecAceptarCtaCte.tipoCancelacion = WSAFIPFEC.FECTest.TipoCancelacionSimpleType.TOT
                        End Select


                    ' The currency code is stored exactly as passed, without case change or
                    ' trimming.
                    Case "codMoneda".ToUpper
                        xfecAceptarCtaCte.codMoneda = cValor

                    ' Any first segment not listed above is treated as a field of the request
                    ' object itself. The NO rewrite here inspects cObjeto, because the name being
                    ' set is the first segment.
                    Case Else

                        'si es especifica el tipo opr separado o directo datos
                        If Microsoft.VisualBasic.Right(cObjeto, 2).ToUpper = "NO" And
                        (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                            cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            'xxxNO = confiemmrsi
                            cObjeto = cObjeto.Trim
                            ' For "xxxNO" with value "T", cObjeto becomes "XXXspecified" and
                            ' cValor "F", so the specified field of the request object is set to
                            ' False.
                            cObjeto = cObjeto.Substring(0, cObjeto.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' Here the lookup is for a field, not a property, and it includes
                        ' non-public members. A name that matches nothing gives Nothing, the
                        ' FieldType access throws, and the call ends as error 199.
                        Dim Propiedad As System.Reflection.FieldInfo = GetType(xAceptarCtaCte).GetField(
                                    cObjeto, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)

                        Select Case Propiedad.FieldType.FullName.ToUpper

                            Case "SYSTEM.INT64"
                                ' FieldInfo.SetValue takes no index argument. The conversions
                                ' match those used for properties in the branches above.
                                Propiedad.SetValue(xfecAceptarCtaCte, CLng(cValor))
                            Case "SYSTEM.INT32"
                                Propiedad.SetValue(xfecAceptarCtaCte, CInt(cValor))
                            Case "SYSTEM.INT16"
                                Propiedad.SetValue(xfecAceptarCtaCte, CShort(cValor))
                            Case "SYSTEM.DECIMAL"
                                Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                Propiedad.SetValue(xfecAceptarCtaCte, Convert.ToDecimal(cValor, nfiOK_DEC))
                            Case "SYSTEM.DATETIME"
                                Propiedad.SetValue(xfecAceptarCtaCte, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing))
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                Propiedad.SetValue(xfecAceptarCtaCte, lValor)
                            Case Else
                                Propiedad.SetValue(xfecAceptarCtaCte, cValor)
                        End Select

                End Select

            Catch ex As Exception
                ' 199 is the single code for every failure in this method. The message is the
                ' exception text followed by " error propiedad", then the path segments and
                ' nIndice joined with no separators.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cObjeto & cCampo & cExtension & cTmp & nIndice.ToString
                lRetorno = False
            End Try
        Else ' de homo a produccion

            ' The production branch repeats the test branch against xfecRealAceptarCtaCte and
            ' afipFEC types. A value loaded in one mode is invisible to the other, so Modo must
            ' not change while a request is being built.
            Try

                Select Case cObjeto.ToUpper

                    Case "ctacomitente".ToUpper
                        ' Created only when missing, so several "ctacomitente.xxx" calls
                        ' accumulate on one instance.
                        If IsNothing(xfecRealAceptarCtaCte.ctacomitente) Then
                            xfecRealAceptarCtaCte.ctacomitente = New afipFEC.CuentaEnAgenteType
                        End If


                        'si es especifica el tipo opr separado o directo datos
                        If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                        (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                            cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            'xxxNO = confiemmrsi
                            cCampo = cCampo.Trim
                            ' Same inversion as in test mode. "1", "V", "T" or "VERDADERO" make
                            ' the specified flag False, and "0", "F" or "FALSO" make it True.
                            cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' The type is named through the WSAFIPFE root namespace, while the
                        ' instance above was created with the short afipFEC name. Both refer to
                        ' the CuentaEnAgenteType set on xfecRealAceptarCtaCte.ctacomitente.
                        Dim CtacomitentePropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.CuentaEnAgenteType).GetProperty(
                            cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        Select Case CtacomitentePropiedad.PropertyType.FullName.ToUpper

                            Case "SYSTEM.INT64"
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                            Case "SYSTEM.DATETIME"
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, lValor, Nothing)
                            Case Else
                                CtacomitentePropiedad.SetValue(xfecRealAceptarCtaCte.ctacomitente, cValor, Nothing)

                        End Select

                    ' Lazy creation plus reflection, as for ctacomitente. This instance is also
                    ' what idctacte.IdComprobante links into idctacte.Item.
                    Case "idComprobante".ToUpper
                        If IsNothing(xfecRealAceptarCtaCte.idComprobante) Then
                            xfecRealAceptarCtaCte.idComprobante = New afipFEC.IdComprobanteType
                        End If

                        'si es especifica el tipo opr separado o directo datos
                        If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                        (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                            cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            'xxxNO = confiemmrsi
                            cCampo = cCampo.Trim
                            cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        Dim IdComprobantePropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.IdComprobanteType).GetProperty(
                            cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        Select Case IdComprobantePropiedad.PropertyType.FullName.ToUpper

                            Case "SYSTEM.INT64"
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, CShort(cValor), Nothing)

                            Case "SYSTEM.DECIMAL"
                                Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)
                            Case "SYSTEM.DATETIME"
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, lValor, Nothing)
                            Case Else
                                IdComprobantePropiedad.SetValue(xfecRealAceptarCtaCte.idComprobante, cValor, Nothing)

                        End Select

                    ' One dispatch on the second segment decides whether Item holds a Long code or
                    ' the shared identifier object.
                    Case "idctacte".ToUpper

                        Select Case cCampo.ToUpper

                            Case "codctacte".ToUpper
                                xfecRealAceptarCtaCte.idctacte = New afipFEC.IdCtaCteType
                                xfecRealAceptarCtaCte.idctacte.Item = CLng(cValor)
                            ' The requested part is written first and idctacte.Item is assigned
                            ' afterwards. Without an earlier CODCTACTE call, the part is kept but
                            ' the link throws and the call returns False.
                            Case "IdComprobante".ToUpper
                                If IsNothing(xfecRealAceptarCtaCte.idComprobante) Then
                                    xfecRealAceptarCtaCte.idComprobante = New afipFEC.IdComprobanteType
                                End If

                                Select Case cExtension.ToUpper
                                    Case "codTipoCmp".ToUpper
                                        xfecRealAceptarCtaCte.idComprobante.codTipoCmp = CShort(cValor)
                                    Case "CUITEmisor".ToUpper
                                        xfecRealAceptarCtaCte.idComprobante.CUITEmisor = CLng(cValor)
                                    Case "nroCmp".ToUpper
                                        xfecRealAceptarCtaCte.idComprobante.nroCmp = CLng(cValor)
                                    Case "ptoVta".ToUpper
                                        xfecRealAceptarCtaCte.idComprobante.ptoVta = CInt(cValor)
                                End Select
                                ' Linking by reference means the identifier can be completed later
                                ' through "idComprobante.xxx" calls without linking again. A later
                                ' CODCTACTE call replaces idctacte and drops this link.
                                xfecRealAceptarCtaCte.idctacte.Item = xfecRealAceptarCtaCte.idComprobante

                        End Select
                    ' Non-numeric text other than TOT, PAR or PARCIAL fails in CInt. A numeric
                    ' string is stored as the raw underlying enum number.
                    Case "tipocancelacion".ToUpper
                        'enum
                        Select Case cValor.ToUpper
                            Case "TOT" : xfecRealAceptarCtaCte.tipoCancelacion = afipFEC.TipoCancelacionSimpleType.TOT
                            Case "PAR", "PARCIAL" : xfecRealAceptarCtaCte.tipoCancelacion = afipFEC.TipoCancelacionSimpleType.PAR
                            Case Else : xfecRealAceptarCtaCte.tipoCancelacion = CInt(cValor)
                        End Select

                    ' Repeated group handled as in test mode: sized with ITEMCANTIDAD, then filled
                    ' entry by entry through nIndice.
                    Case "motivorechazo".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecRealAceptarCtaCte.motivoRechazo = Nothing
                                Else
                                    ' A count of 2 creates entries 0 and 1. An nIndice of 2 in a
                                    ' later call then throws and is reported as error 199.
                                    ReDim xfecRealAceptarCtaCte.motivoRechazo(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecRealAceptarCtaCte.motivoRechazo(i) = New afipFEC.MotivoRechazoType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Each entry member is found by name on the production
                                ' MotivoRechazoType. An entry member name ending in NO with a
                                ' boolean value is redirected to its specified flag before this
                                ' lookup.
                                Dim motivorechazopropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.MotivoRechazoType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case motivorechazopropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), lValor, Nothing)
                                    Case Else

                                        motivorechazopropiedad.SetValue(xfecRealAceptarCtaCte.motivoRechazo(nIndice), cValor, Nothing)

                                End Select


                        End Select

                    ' Production counterpart of the adjustments group, using
                    ' afipFEC.AjusteOperacionType entries.
                    Case "arrayAjustesOperacion".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecRealAceptarCtaCte.arrayAjustesOperacion = Nothing
                                Else
                                    ' Without Preserve, sizing this group again after filling it
                                    ' resets every entry to a fresh, empty instance.
                                    ReDim xfecRealAceptarCtaCte.arrayAjustesOperacion(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecRealAceptarCtaCte.arrayAjustesOperacion(i) = New afipFEC.AjusteOperacionType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The entry type's public properties are matched
                                ' case-insensitively against cCampo, which is upper case at this
                                ' point.
                                Dim ajusteoperacionpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.AjusteOperacionType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case ajusteoperacionpropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), lValor, Nothing)
                                    Case Else

                                        ajusteoperacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayAjustesOperacion(nIndice), cValor, Nothing)

                                End Select


                        End Select

                    ' Production counterpart of the note-confirmation group, with the same IDNOTA
                    ' and ACEPTADA special cases.
                    Case "arrayconfirmarNotasDC".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecRealAceptarCtaCte.arrayconfirmarNotasDC = Nothing
                                Else
                                    ReDim xfecRealAceptarCtaCte.arrayconfirmarNotasDC(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(i) = New afipFEC.ConfirmarNotaDCType
                                    Next
                                End If

                            ' Indexing the array happens before the null test. An unsized array or
                            ' an out-of-range nIndice throws here, before any identifier is
                            ' created.
                            Case "idnota".ToUpper

                                If IsNothing(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota) Then
                                    xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota = New afipFEC.IdComprobanteType
                                End If

                                Select Case cExtension.ToUpper
                                    Case "ptoVta".ToUpper
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.ptoVta = CInt(cValor)
                                    Case "nroCmp".ToUpper
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.nroCmp = CLng(cValor)
                                    Case "CUITEmisor".ToUpper
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.CUITEmisor = CLng(cValor)
                                    Case "codTipoCmp".ToUpper
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).idNota.codTipoCmp = CShort(cValor)
                                End Select

                            ' As in test mode, S or N comes from the third segment.
                            ' "arrayconfirmarNotasDC.aceptada.N" with any cValor sets N on entry
                            ' nIndice.
                            Case "aceptada".ToUpper
                                Select Case cExtension.ToUpper
                                    Case "N".ToUpper
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).acepta = afipFEC.SiNoSimpleType.N
                                    Case "S".ToUpper
                                        xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice).acepta = afipFEC.SiNoSimpleType.S
                                End Select
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Other members of a confirmation entry, such as a specified flag,
                                ' are set through this lookup.
                                Dim confirmarNotasDCpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.ConfirmarNotaDCType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case confirmarNotasDCpropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), lValor, Nothing)
                                    Case Else

                                        confirmarNotasDCpropiedad.SetValue(xfecRealAceptarCtaCte.arrayconfirmarNotasDC(nIndice), cValor, Nothing)

                                End Select


                        End Select
                        
                    ' The misspelled and the correctly spelled group names both write
                    ' arrayFromasCancelacion on the production object.
                    Case "arrayFromasCancelacion".ToUpper, "arrayFormasCancelacion".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecRealAceptarCtaCte.arrayFromasCancelacion = Nothing
                                Else
                                    ' Each entry is an empty afipFEC.CodigoDescripcionType until
                                    ' its members are filled through the reflection path below.
                                    ReDim xfecRealAceptarCtaCte.arrayFromasCancelacion(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecRealAceptarCtaCte.arrayFromasCancelacion(i) = New afipFEC.CodigoDescripcionType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The reflection lookup and type dispatch are the same as in the
                                ' other groups, targeting entry nIndice of the
                                ' forms-of-cancellation array.
                                Dim arrayFromasCancelacionpropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.CodigoDescripcionType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case arrayFromasCancelacionpropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), lValor, Nothing)
                                    Case Else

                                        arrayFromasCancelacionpropiedad.SetValue(xfecRealAceptarCtaCte.arrayFromasCancelacion(nIndice), cValor, Nothing)

                                End Select


                        End Select

                    ' Retentions in production follow the same size-then-fill order as in test
                    ' mode.
                    Case "arrayRetenciones".ToUpper
                        Select Case cCampo.ToUpper
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xfecRealAceptarCtaCte.arrayRetenciones = Nothing
                                Else
                                    ' Entries 0 to the count minus 1 are created empty. A count of
                                    ' 0 sets the array to Nothing rather than to an empty array.
                                    ReDim xfecRealAceptarCtaCte.arrayRetenciones(CInt(cValor) - 1)
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xfecRealAceptarCtaCte.arrayRetenciones(i) = New afipFEC.RetencionType
                                    Next
                                End If
                            Case Else
                                'si es especifica el tipo opr separado o directo datos
                                If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And
                                (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                                    cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    'xxxNO = confiemmrsi
                                    cCampo = cCampo.Trim
                                    cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Member names are resolved on the production RetencionType. A
                                ' decimal amount such as "21.5" is parsed with the dot as the
                                ' decimal separator.
                                Dim arrayRetencionespropiedad As System.Reflection.PropertyInfo = GetType(WSAFIPFE.afipFEC.RetencionType).GetProperty(
                                    cCampo, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                Select Case arrayRetencionespropiedad.PropertyType.FullName.ToUpper

                                    Case "SYSTEM.INT64"
                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), Convert.ToDecimal(cValor, nfiOK_DEC), Nothing)

                                    Case "SYSTEM.DATETIME"
                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim lValor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lValor = True
                                        End If
                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), lValor, Nothing)
                                    Case Else

                                        arrayRetencionespropiedad.SetValue(xfecRealAceptarCtaCte.arrayRetenciones(nIndice), cValor, Nothing)

                                End Select


                        End Select


                    Case "tipocancelacion".ToUpper
                        'enum
                        Select Case cValor.ToUpper
                            Case "PAR", "PARCIAL"
                                xfecRealAceptarCtaCte.tipoCancelacion = afipFEC.TipoCancelacionSimpleType.PAR
                            Case Else
                                xfecRealAceptarCtaCte.tipoCancelacion = afipFEC.TipoCancelacionSimpleType.TOT
                        End Select

                    ' Accepts SI and S as well as the boolean tokens; everything else gives N.
                    ' Only the value is set here, and informarCBUspecified is changed only through
                    ' informarCBUNO. In test mode the same name reaches the generic field lookup
                    ' instead.
                    Case "informarCBU".ToUpper
                        Select Case cValor.ToUpper
                            Case "SI", "S", "V", "VERDADERO", "T", "1"
                                xfecRealAceptarCtaCte.informarCBU = afipFEC.SiNoSimpleType.S
                            Case Else
                                xfecRealAceptarCtaCte.informarCBU = afipFEC.SiNoSimpleType.N
                        End Select
                    ' informarCBUNO is matched by its full name before the generic NO rewrite,
                    ' with the same inverted sense. "SI", "S", "V", "VERDADERO", "T" or "1" clear
                    ' informarCBUspecified, and any other value sets it.
                    Case "informarCBUNO".ToUpper
                        Select Case cValor.ToUpper
                            Case "SI", "S", "V", "VERDADERO", "T", "1"
                                xfecRealAceptarCtaCte.informarCBUspecified = False
                            Case Else
                                xfecRealAceptarCtaCte.informarCBUspecified = True
                        End Select
                    ' Stored as given, exactly as in test mode.
                    Case "codMoneda".ToUpper
                        xfecRealAceptarCtaCte.codMoneda = cValor

                    ' Fallback for top-level members of the production request object. It relies
                    ' on the same NO rewrite of cObjeto and the same type conversions as the test
                    ' fallback.
                    Case Else

                        'si es especifica el tipo opr separado o directo datos
                        If Microsoft.VisualBasic.Right(cObjeto, 2).ToUpper = "NO" And
                        (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or
                            cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            'xxxNO = confiemmrsi
                            cObjeto = cObjeto.Trim
                            ' For example, "xxxNO" with "FALSO" becomes "XXXspecified" with "T",
                            ' and the Boolean branch below stores True.
                            cObjeto = cObjeto.Substring(0, cObjeto.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' Fields are looked up on xRealAceptarCtaCte with both public and
                        ' non-public binding. An unknown name throws on FieldType and is reported
                        ' as error 199.
                        Dim Propiedad As System.Reflection.FieldInfo = GetType(xRealAceptarCtaCte).GetField(
                                    cObjeto, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)

                        Select Case Propiedad.FieldType.FullName.ToUpper

                            Case "SYSTEM.INT64"
                                Propiedad.SetValue(xfecRealAceptarCtaCte, CLng(cValor))
                            Case "SYSTEM.INT32"
                                Propiedad.SetValue(xfecRealAceptarCtaCte, CInt(cValor))
                            Case "SYSTEM.INT16"
                                Propiedad.SetValue(xfecRealAceptarCtaCte, CShort(cValor))
                            Case "SYSTEM.DECIMAL"
                                Dim nfiOK_DEC As NumberFormatInfo = New CultureInfo("en-US", False).NumberFormat
                                Propiedad.SetValue(xfecRealAceptarCtaCte, Convert.ToDecimal(cValor, nfiOK_DEC))
                            Case "SYSTEM.DATETIME"
                                Propiedad.SetValue(xfecRealAceptarCtaCte, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing))
                            Case "SYSTEM.BOOLEAN"
                                Dim lValor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lValor = True
                                End If
                                Propiedad.SetValue(xfecRealAceptarCtaCte, lValor)
                            Case Else
                                Propiedad.SetValue(xfecRealAceptarCtaCte, cValor)
                        End Select

                End Select

            Catch ex As Exception
                ' Same code and message layout as the test branch. A caller cannot tell from the
                ' code alone which mode failed, only from the segments echoed in the text.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cObjeto & cCampo & cExtension & cTmp & nIndice.ToString
                lRetorno = False
            End Try

        End If

        ' True for every call that reached here without an exception, including paths whose
        ' segment combination matched no inner case and so wrote nothing.
        Return lRetorno

    End Function


End Class
