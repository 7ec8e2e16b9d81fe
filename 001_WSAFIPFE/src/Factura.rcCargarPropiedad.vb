Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System
Imports System.Text
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports WSAFIPFE.rcAFIPTest
Imports WSAFIPFE.rcAFIP
Imports WSAFIPFE.rhAFIPTest
Imports WSAFIPFE.rhAFIP
Imports WSAFIPFE.raAFIP
Imports WSAFIPFE.raAFIPTest

Imports System.Web.Mail
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Imports System.Security.Cryptography.Pkcs

Partial Public Class Factura


    ''' <summary>
    ''' carga propiedades del objeto xrc de acuerdo al parametro pasado.
    ''' </summary>
    ''' <param name="cTexto">string con el texto del tag a cargar en el ojbeto</param>
    ''' <param name="cValor">valor a asignar al tag</param>
    ''' <param name="nIndice">indice del ojebto a cargar los datos, solo si es array</param>
    ''' <param name="nSubIndice">sub indice del ojebto a cargar los datos, solo si es un Arreglo de matriz</param>
    Public Function rcCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean
        ' *-----------------------------------------------------------------------------------------------*
        ' * carga propiedades a los objetos de remitos
        ' *-----------------------------------------------------------------------------------------------*
        If rcVersion = 1 Then
            ' When rcVersion is 1, the whole call goes to rhCargarPropiedad with all four
            ' arguments, and that method's Boolean is returned unchanged. None of the reset,
            ' splitting, mode selection or error-199 handling below runs for that version.
            Return rhCargarPropiedad(cTexto, cValor, nIndice, nSubIndice)
        ElseIf rcVersion = 2 Then
            ' Version 2 is handed to raCargarPropiedad in the same way. Only a version other than
            ' 1 or 2 reaches the code below, which picks list entries by nIndice alone.
            Return raCargarPropiedad(cTexto, cValor, nIndice, nSubIndice)
        Else

            ' cTexto must not be Nothing. The LIMPIAR test and the splitting below run outside any
            ' Try, so a null name throws to the caller and does not set error 199. Everything
            ' after the split is inside a Try: any failure returns False with code 199 and the
            ' exception text.
            Dim i As Integer
            ' j counts the new entries that ITEMCANTIDAD creates. i first holds dot positions
            ' during the split and is later reused as the loop counter in the
            ' REGISTRARRECEPCIONMERCADERIA sizing loops, which is harmless because the split has
            ' finished by then.
            Dim j As Integer
            ' cTipo receives the uppercased full type name of the property found by reflection,
            ' and that name picks the conversion branch used to turn cValor into the stored value.
            Dim cTipo As String
            ' bValor carries the converted Boolean for the System.Boolean branches. This includes
            ' the T or F token that the NO rewrite produces for Specified flags.
            Dim bValor As Boolean
            ' oPropiedad holds the property found by name on the target type. It is Nothing for an
            ' unknown or empty name, and the next read of its PropertyType then throws inside the
            ' Try.
            Dim oPropiedad As Reflection.PropertyInfo
            ' oFormatInfo is rebuilt from en-US each time a Decimal property is set, so the thread
            ' culture never decides which character is the decimal separator.
            Dim oFormatInfo As System.Globalization.NumberFormatInfo
            '*-----------------------------------------------------------------------------------------------*

            ' *-----------------------------------------------------------------------------------------------*
            ' * inicia las estructuras de los objetos
            ' *-----------------------------------------------------------------------------------------------*
            If cTexto.ToUpper = "LIMPIAR" Then
                ' *-----------------------------------------------------------------------------------------------*
                ' * inicializa errores
                ' *-----------------------------------------------------------------------------------------------*
                Me.iUltimoNumeroError = 0
                ' The error code and message are cleared only here. A later successful call leaves
                ' an earlier code 199 and its message in place. LIMPIAR is compared before
                ' trimming, so it must arrive without surrounding spaces; otherwise it is treated
                ' as a field name.
                Me.strUltimoMensajeError = ""
                ' Both the test and the production objects are rebuilt whatever Modo is, so after
                ' a reset either mode starts from empty objects.
                xrcRemito = New rcAFIPTest.RemitoType
                ' The two NoCateg objects are re-created together with the rest of the test and
                ' production state, so after a reset they are empty as well.
                xrcRemitoNoCat = New rcAFIPTest.RemitoNoCategType
                xrcRealRemitoNoCat = New rcAFIP.RemitoNoCategType


                ' The authorisation is replaced with a new value of its type. Any A, D or number
                ' chosen by an earlier AUTORIZARREMITO is dropped until that key is sent again.
                xrcAutorizarRemito = New rcAFIPTest.AutorizacionSimpleType


                ' ReDim to (0) leaves an array with one element whose only slot is Nothing, not an
                ' empty array. The later rule that ITEMCANTIDAD must come before any field of a
                ' list depends on this shape.
                ReDim xrcRegistrarRecepcionMercaderia(0)
                ' The test receptor list is reset here and the production one two lines below, so
                ' whichever Modo is active next starts from a single Nothing slot.
                ReDim Me.xrcReceptores(0)

                ReDim xrcRealReceptores(0)
                ' The two rh receptor lists are cleared in the same reset, so LIMPIAR through this
                ' path also empties them.
                ReDim Me.xrhReceptores(0)
                ReDim Me.xrhRealReceptores(0)

                ' Replacing the production remito as a whole also drops every list, datosEmision
                ' and viaje that hung off the old object. The Is Nothing checks further down
                ' rebuild them on first use.
                xrcRealRemito = New rcAFIP.RemitoType

                ' The production authorisation is reset in the same way as the test one, so
                ' neither mode keeps an earlier A or D choice.
                xrcRealAutorizarRemito = New rcAFIP.AutorizacionSimpleType

                ' The production reception list returns to one Nothing slot, matching its test
                ' counterpart reset above.
                ReDim xrcRealRegistrarRecepcionMercaderia(0)


                ' A reset returns True at once. The name is not split and Modo is not consulted,
                ' so LIMPIAR behaves the same in test and in production.
                Return True
            End If

            ' *-----------------------------------------------------------------------------------------------*
            ' * variables locales
            ' *-----------------------------------------------------------------------------------------------*
            Dim cParte1 As String = ""
            ' The four parts start empty, so a name with fewer dots leaves the later parts as
            ' empty strings. Those empty parts add nothing to the error text built in the Catch.
            Dim cParte2 As String = ""
            Dim cParte3 As String = ""
            Dim cParte4 As String = ""
            ' Everything is uppercased from here on. Each Case below compares against a literal
            ' passed through ToUpper, and property lookups depend on IgnoreCase. Trimming happens
            ' only after the LIMPIAR test.
            cTexto = cTexto.Trim.ToUpper
            ' cTipo is cleared here. Each lookup path assigns it again from the property it finds
            ' before testing it.
            cTipo = ""

            ' This stays True unless the Catch runs. The early ITEMCANTIDAD returns pass it back
            ' unchanged.
            Dim bsalida As Boolean = True


            ' *-----------------------------------------------------------------------------------------------*
            ' * se reciben los campos separados por . 
            ' * ej. cTexto: Remito.Receptores.itemcantidad o Remito.Autorizacion
            ' *-----------------------------------------------------------------------------------------------*
            i = cTexto.IndexOf(".")
            ' The first part selects the group directly, and no leading object name is removed.
            ' For example, RECEPTORES.ITEMCANTIDAD gives RECEPTORES and ITEMCANTIDAD. Fields of
            ' the remito itself are sent with no dot, such as TIPOMOVIMIENTO.
            If i >= 0 Then
                ' With "VIAJE.VEHICULO.X", IndexOf finds the dot at position 5. cParte1 becomes
                ' "VIAJE" and cTexto keeps "VEHICULO.X" for the next split.
                cParte1 = cTexto.Substring(0, i)
                cTexto = cTexto.Substring(i + 1)
            Else
                ' A name with no dot, such as TIPOMOVIMIENTO, becomes cParte1 whole and leaves
                ' cTexto empty. Each of the next three splits then finds no dot and sets its part
                ' to "".
                cParte1 = cTexto
                cTexto = ""
            End If

            ' Continuing the example, "VEHICULO.X" has its dot at position 8, so cParte2 becomes
            ' "VEHICULO" and cTexto keeps "X".
            i = cTexto.IndexOf(".")
            If i >= 0 Then
                ' Only the outer ends of the whole name were trimmed, so a space beside a dot
                ' stays in the part. "RECEPTORES. X" gives cParte2 " X", which GetProperty cannot
                ' match unless the NO rewrite trims it first.
                cParte2 = cTexto.Substring(0, i)
                cTexto = cTexto.Substring(i + 1)
            Else
                cParte2 = cTexto
                cTexto = ""
            End If

            ' In the example, "X" has no dot, so the Else branch makes cParte3 "X" and empties
            ' cTexto.
            i = cTexto.IndexOf(".")
            If i >= 0 Then
                cParte3 = cTexto.Substring(0, i)
                cTexto = cTexto.Substring(i + 1)
            Else
                cParte3 = cTexto
                cTexto = ""
            End If

            ' A fourth part is split off only for the error text. Nothing after the fourth dot is
            ' read.
            i = cTexto.IndexOf(".")
            If i >= 0 Then
                cParte4 = cTexto.Substring(0, i)
                cTexto = cTexto.Substring(i + 1)
            Else
                ' With three parts or fewer, this branch runs on an empty cTexto and cParte4 ends
                ' as "". The fourth part is never used to find a property.
                cParte4 = cTexto
                cTexto = ""
            End If

            '*-----------------------------------------------------------------------------------------------*
            ' * si esta en modo de pruebas inicia objetos de pruebas
            ' * ej. cPartes1: Remito cParte2: Receptores  
            ' *-----------------------------------------------------------------------------------------------*
            If Modo = modoFiscal.Test Then


                ' Only modoFiscal.Test fills the rcAFIPTest objects. Every other Modo value fills
                ' the rcAFIP objects in the Else branch, which mirrors this one, so both must be
                ' changed together.
                Try
                    ' The first part must match a group name exactly. Anything else falls to Case
                    ' Else and is looked up as a property of RemitoType.
                    Select Case cParte1

                        ' RECEPTORES.<campo> with nIndice 1 writes into the second receptor of the
                        ' test list. RECEPTORES with no second part skips ITEMCANTIDAD, finds no
                        ' property for the empty name and fails with 199.
                        Case "receptores".ToUpper
                            ' After LIMPIAR, or when the list is Nothing, there is one slot and it
                            ' holds Nothing. Setting a field on that slot throws and gives error
                            ' 199, so ITEMCANTIDAD has to run first.
                            If Me.xrcReceptores Is Nothing = True Then
                                ' The one-slot array made here is replaced at once when the key is
                                ' ITEMCANTIDAD. For any other field the call still fails, with
                                ' nIndice 0 on the Nothing slot and any other index on the bounds.
                                ReDim Me.xrcReceptores(0)
                            End If
                            ' Only ITEMCANTIDAD is handled before reflection. Every other second
                            ' part goes on to the NO rule and the property lookup on
                            ' ReceptoresType.
                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    ' ITEMCANTIDAD must come before any field of this list. The
                                    ' ReDim below has no Preserve, so it throws away every
                                    ' receptor loaded so far. A value of 3 makes slots 0 to 2,
                                    ' each a new empty ReceptoresType. A value of 0 sets the list
                                    ' to Nothing, and the next call for this group puts back a
                                    ' single slot that holds Nothing. A non-numeric value throws
                                    ' and is reported as error 199.
                                    If CInt(cValor) = 0 Then
                                        Me.xrcReceptores = Nothing
                                    Else
                                        ReDim Me.xrcReceptores(CInt(cValor) - 1)
                                        For j = 0 To CInt(cValor) - 1
                                            ' Each slot gets its own new ReceptoresType, so fields
                                            ' set later through different nIndice values never
                                            ' land on a shared object.
                                            Me.xrcReceptores(j) = New rcAFIPTest.ReceptoresType
                                        Next
                                    End If
                                    ' ITEMCANTIDAD is never looked up as a property, so
                                    ' ReceptoresType needs no field of that name for the count to
                                    ' work.
                                    Return bsalida

                            End Select

                            ' A field name ending in NO, sent with a yes/no token, is turned into
                            ' its Specified flag with the meaning inverted. For example,
                            ' RECEPTORES.<campo>NO with "V" looks up <campo>specified and stores
                            ' False. With "0" or "FALSO" it stores True. For any other value the
                            ' name is looked up unchanged, NO ending included. A field whose real
                            ' name ends in NO therefore cannot be given 0 or 1 through this path.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                ' The Trim only has an effect when a space followed the dot,
                                ' because the whole name was already trimmed at its two ends.
                                cParte2 = cParte2.Trim
                                ' RECEPTORES.<CAMPO>NO becomes <CAMPO>specified: the last two
                                ' letters are cut and the suffix is appended. The mixed case is
                                ' harmless because the lookup ignores case.
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                ' The inversion is needed because the caller says "not present"
                                ' while the flag says "present". Under the XmlSerializer Specified
                                ' convention, a False flag leaves the paired field out of the
                                ' request.
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    ' If the Specified property is a Boolean, this F reaches the
                                    ' Boolean branch below and is stored as False.
                                    cValor = "F"
                                Else
                                    ' FALSO, F and 0 all arrive here and become T, which the
                                    ' Boolean branch reads as True.
                                    cValor = "T"
                                End If
                            End If

                            ' GetProperty returns Nothing for an unknown name, and reading
                            ' PropertyType then throws. A misspelt field therefore gives error
                            ' 199, and the message carries the parts of the name. IgnoreCase is
                            ' required because the parts were uppercased.
                            oPropiedad = GetType(rcAFIPTest.ReceptoresType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            ' FullName is uppercased to match the uppercased type names below.
                            ' Nullable, enum and any other type fall through to the raw-string
                            ' branch.
                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' nIndice must lie within the list sized by ITEMCANTIDAD. A
                                    ' value out of range throws and is reported as 199.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    ' A value outside the Int32 range overflows inside CInt, and
                                    ' the Catch reports it as 199.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    ' CShort accepts only -32768 to 32767. Larger values overflow,
                                    ' which is reported as 199.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    ' en-US is fixed so the point is always the decimal separator,
                                    ' whatever the thread culture. "1234.56" gives 1234.56, but
                                    ' "1,5" reads the comma as a thousands separator and gives 15.
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' An empty or non-numeric value makes ToDecimal throw a format
                                    ' exception, which ends as 199.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' The value must be exactly eight digits, year then month then
                                    ' day. Dashes, slashes or a time part make ParseExact throw.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    ' Only VERDADERO, V, T and 1 mean True, in any case. Anything
                                    ' else, including TRUE, S or an empty string, gives False.
                                    bValor = False
                                    ' "1" is compared without ToUpper because digits have no case.
                                    ' The lettered tokens are uppercased first, so "t" counts as
                                    ' True.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The property always receives bValor and never the raw text,
                                    ' so a Boolean field cannot be left half-set by an
                                    ' unrecognised token.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), bValor, Nothing)
                                Case Else
                                    ' Any other property type gets the raw string, so the property
                                    ' must accept a String or SetValue throws.
                                    oPropiedad.SetValue(Me.xrcReceptores(nIndice), cValor, Nothing)
                            End Select

                        ' Same ITEMCANTIDAD, slot and nIndice rules as RECEPTORES. The second part
                        ' names the field and nIndice picks the entry.
                        Case "registrarrecepcionmercaderia".ToUpper
                            ' This list is a field of the class, separate from xrcRemito. It is
                            ' reset by its own line in LIMPIAR and is otherwise changed only by
                            ' ITEMCANTIDAD and the field writes below.
                            If Me.xrcRegistrarRecepcionMercaderia Is Nothing = True Then
                                ReDim Me.xrcRegistrarRecepcionMercaderia(0)
                            End If

                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    ' A count of 0 gives Nothing. A count of 2 makes entries 0 and
                                    ' 1, both new and empty.
                                    If CInt(cValor) = 0 Then
                                        Me.xrcRegistrarRecepcionMercaderia = Nothing
                                    Else
                                        ReDim Me.xrcRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                        ' i is reused here as the loop counter. Its last value
                                        ' from the split no longer matters.
                                        For i = 0 To CInt(cValor) - 1
                                            ' Each entry gets a separate RecepcionMercaderiaType,
                                            ' so later fields set by nIndice stay apart.
                                            Me.xrcRegistrarRecepcionMercaderia(i) = New rcAFIPTest.RecepcionMercaderiaType
                                        Next
                                    End If
                                    ' The count returns True without touching any property. The
                                    ' caller then sends each field with an nIndice from 0 to count
                                    ' minus 1.
                                    Return bsalida

                            End Select

                            ' Reception entries use the same NO rewrite: a true token turns
                            ' <CAMPO>NO into <CAMPO>specified with the value F.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If


                            ' The lookup runs on RecepcionMercaderiaType, so the second part must
                            ' name a public property of that type, in any case.
                            oPropiedad = GetType(rcAFIPTest.RecepcionMercaderiaType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            ' The type name decides the branch. A property of another type, an
                            ' enum for example, gets the raw string in the Case Else.
                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' Valid indexes run from 0 to count minus 1. nIndice 2 after
                                    ' ITEMCANTIDAD 2 throws an index exception, which becomes 199.
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' As for receptors, "1234.56" is stored as 1234.56 and "1,5"
                                    ' as 15, because the comma counts as a group separator.
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' An eight-digit year-month-day string is required, and any
                                    ' other shape throws a format exception that becomes 199.
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' bValor is cleared before each test, so a leftover True from
                                    ' an earlier branch cannot carry over.
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), bValor, Nothing)
                                Case Else
                                    ' The raw text goes through unchanged, so a String property
                                    ' here keeps any spaces or lower case exactly as sent.
                                    oPropiedad.SetValue(Me.xrcRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                            End Select


                        Case "autorizarremito".ToUpper
                            ' The whole value sets the authorisation, and any part after the dot
                            ' is ignored. A and D, in any case, pick the named members. Any other
                            ' value must be an integer and is stored without checking that it is a
                            ' defined member.
                            Me.xrcAutorizarRemito = New rcAFIPTest.AutorizacionSimpleType
                            Select Case cValor.ToUpper
                                Case "A"
                                    xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.A
                                Case "D"
                                    xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.D
                                Case Else
                                    ' A non-integer such as "X" makes CInt throw and gives 199.
                                    ' The earlier assignment has already replaced the previous
                                    ' authorisation, so that choice is gone even though the call
                                    ' failed.
                                    xrcAutorizarRemito = CInt(cValor)
                            End Select


                        ' Four spellings all fill arrayMercaderias on the remito itself. Sizing
                        ' and indexing follow the RECEPTORES rules.
                        Case "arrayMercaderia".ToUpper, "mercaderia".ToUpper, "arrayMercaderias".ToUpper, "mercaderias".ToUpper

                            ' Creating the list here still leaves its single slot Nothing, so
                            ' ITEMCANTIDAD must come before any item field.
                            If xrcRemito.arrayMercaderias Is Nothing = True Then
                                ' The one-slot array is written into the remito's own member, so
                                ' the remito carries a list even before ITEMCANTIDAD. That slot
                                ' stays Nothing.
                                ReDim xrcRemito.arrayMercaderias(0)
                            End If
                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    If CInt(cValor) = 0 Then
                                        ' Zero leaves the test remito with no mercaderias list at
                                        ' all. The next call to any of the four keys puts a single
                                        ' Nothing slot back.
                                        Me.xrcRemito.arrayMercaderias = Nothing
                                    Else
                                        ' Resizing discards items already loaded. ITEMCANTIDAD 3
                                        ' sent after two items were filled leaves three empty
                                        ' MercaderiaType objects.
                                        ReDim Me.xrcRemito.arrayMercaderias(CInt(cValor) - 1)
                                        For j = 0 To CInt(cValor) - 1
                                            ' Each item is created separately, so nIndice picks
                                            ' one item and writing to it never affects another.
                                            Me.xrcRemito.arrayMercaderias(j) = New rcAFIPTest.MercaderiaType
                                        Next
                                    End If
                                    ' The count alone returns True. Item fields must follow in
                                    ' separate calls, each with its own nIndice.
                                    Return bsalida
                                Case "unidadmedida".ToUpper
                                    Select Case CInt(cValor)
                                        Case 1
                                        Case 0
                                        Case Else
                                    End Select
                                    Return bsalida
                            End Select

                            ' Item fields follow the same NO rewrite: a true token stores F in
                            ' <CAMPO>specified, and a false token stores T.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' The lookup runs on MercaderiaType, so the second part must be one of
                            ' its public properties. For example, MERCADERIAS.<campo> names a
                            ' field of one item.
                            oPropiedad = GetType(rcAFIPTest.MercaderiaType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' MERCADERIAS.<campo> with nIndice 1 after ITEMCANTIDAD 3
                                    ' writes the second of the three items.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' The decimal text is read with en-US rules here as well, so
                                    ' item amounts must use a point for decimals.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Dates on items follow the same yyyyMMdd rule, and a value
                                    ' with separators gives 199.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The same true tokens as elsewhere are recognised here:
                                    ' VERDADERO, V, T and 1.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), bValor, Nothing)
                                Case Else
                                    ' Item properties that are neither numbers, dates nor Booleans
                                    ' receive the text as sent.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayMercaderias(nIndice), cValor, Nothing)
                            End Select
                            '**************************************************************
                            '*** ARRAY DE CONTIENGENCIAS
                            '**************************************************************
                        Case "arrayContingencias".ToUpper, "Contingencias".ToUpper, "arrayContingencia".ToUpper, "Contingencia".ToUpper

                            ' Four spellings all fill arrayContingencias. ITEMCANTIDAD resizes the
                            ' list and discards earlier entries, as for the other lists.
                            If xrcRemito.arrayContingencias Is Nothing = True Then
                                ' On first use the contingency list gets one Nothing slot, so
                                ' setting a field before ITEMCANTIDAD fails with 199.
                                ReDim xrcRemito.arrayContingencias(0)
                            End If
                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    If CInt(cValor) = 0 Then
                                        ' Zero removes the contingency list from the test remito
                                        ' entirely.
                                        Me.xrcRemito.arrayContingencias = Nothing
                                    Else
                                        ReDim Me.xrcRemito.arrayContingencias(CInt(cValor) - 1)
                                        For j = 0 To CInt(cValor) - 1
                                            ' Each contingency entry is a separate new
                                            ' ContingenciaType, filled later by nIndice.
                                            Me.xrcRemito.arrayContingencias(j) = New rcAFIPTest.ContingenciaType
                                        Next
                                    End If
                                    ' Like the other counts, this returns True with no property
                                    ' write.
                                    Return bsalida
                            End Select

                            ' Contingency fields ending in NO are rewritten to their Specified
                            ' flags, with the meaning inverted as for the other lists.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' The lookup runs on ContingenciaType with the second part as the
                            ' field name.
                            oPropiedad = GetType(rcAFIPTest.ContingenciaType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' nIndice must lie between 0 and the count given by
                                    ' ITEMCANTIDAD minus 1, or the write throws and returns 199.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Contingency decimals use a point for decimals, as in the
                                    ' other lists.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' The eight-digit date format applies to contingency dates
                                    ' too.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' An unrecognised token such as SI is stored as False, not
                                    ' reported as an error.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), bValor, Nothing)
                                Case Else
                                    ' The raw text is written unchanged to any other property
                                    ' type.
                                    oPropiedad.SetValue(Me.xrcRemito.arrayContingencias(nIndice), cValor, Nothing)
                            End Select


                        ' Each key fills datosEmision. It is created on first use and kept until
                        ' LIMPIAR. nIndice is not used for this single object.
                        Case "datosAutorizacion".ToUpper, "datosmemision".ToUpper, "datosemision".ToUpper

                            If xrcRemito.datosEmision Is Nothing = True Then
                                ' datosEmision needs no count. It is created here on first use, so
                                ' its fields can be set in any order after that.
                                xrcRemito.datosEmision = New rcAFIPTest.DatosEmisionType
                            End If


                            Select Case cParte2
                            End Select

                            ' The NO rule applies to datosEmision fields, turning <CAMPO>NO into
                            ' <CAMPO>specified.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If


                            ' The lookup runs on DatosEmisionType. A misspelt field leaves
                            ' oPropiedad Nothing and ends in 199.
                            oPropiedad = GetType(rcAFIPTest.DatosEmisionType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)

                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' nIndice is ignored for this single object, so any value
                                    ' works. It only appears in the error text.
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Decimal values here follow the same en-US rule, with a point
                                    ' as the decimal separator.
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' The date again needs the eight-digit yyyyMMdd form.
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The converted Boolean goes to datosEmision directly, with no
                                    ' list index involved.
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, bValor, Nothing)
                                Case Else
                                    ' Properties of other types receive cValor untouched.
                                    oPropiedad.SetValue(Me.xrcRemito.datosEmision, cValor, Nothing)
                            End Select

                        Case "viaje".ToUpper

                            ' VIAJE.VEHICULO.<campo> reaches the vehicle through the third part.
                            ' VIAJE.<campo> sets a field of the trip itself. Both objects are
                            ' created on first use.
                            If xrcRemito.viaje Is Nothing = True Then
                                ' The trip is created before the field is known to exist, so a
                                ' failing VIAJE call still leaves an empty ViajeType on the
                                ' remito.
                                xrcRemito.viaje = New rcAFIPTest.ViajeType
                            End If

                            Select Case cParte2
                                Case "vehiculo".ToUpper

                                    If xrcRemito.viaje.vehiculo Is Nothing = True Then
                                        ' The vehicle is likewise created first. VIAJE.VEHICULO
                                        ' with no third part creates it and then fails on the
                                        ' empty field name.
                                        xrcRemito.viaje.vehiculo = New rcAFIPTest.VehiculoType
                                    End If

                                    Select Case cParte3

                                    End Select

                                    ' Here the NO rule is applied to the third part, because the
                                    ' vehicle field name is the third part.
                                    If Right(cParte3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                        cParte3 = cParte3.Trim
                                        cParte3 = cParte3.Substring(0, cParte3.Length - 2) & "specified"

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            cValor = "F"
                                        Else
                                            cValor = "T"
                                        End If
                                    End If


                                    ' The lookup uses the third part on VehiculoType. For
                                    ' VIAJE.VEHICULO.X the field looked up is X.
                                    oPropiedad = GetType(rcAFIPTest.VehiculoType).GetProperty(cParte3, _
                                          Reflection.BindingFlags.Instance Or _
                                          Reflection.BindingFlags.Public Or _
                                          Reflection.BindingFlags.IgnoreCase)


                                    cTipo = oPropiedad.PropertyType.FullName.ToUpper

                                    Select Case cTipo
                                        Case "System.Int64".ToUpper
                                            ' Writes go to the single vehicle of the test trip,
                                            ' and nIndice is not used.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, CLng(cValor), Nothing)
                                        Case "System.Int32".ToUpper
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, CInt(cValor), Nothing)
                                        Case "System.Int16".ToUpper
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, CShort(cValor), Nothing)
                                        Case "System.Decimal".ToUpper
                                            oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Vehicle decimals use the en-US separator like every
                                            ' other Decimal field.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                        Case "System.DateTime".ToUpper
                                            ' Vehicle dates must be eight digits, year then month
                                            ' then day.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        Case "System.Boolean".ToUpper
                                            bValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                bValor = True
                                            End If
                                            ' Vehicle Booleans accept only the usual true tokens,
                                            ' and anything else is stored as False.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, bValor, Nothing)
                                        Case Else
                                            ' Any other vehicle property type gets the raw text.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje.vehiculo, cValor, Nothing)
                                    End Select

                                ' Any second part other than VEHICULO is a field of ViajeType. The
                                ' NO rule is applied to that second part.
                                Case Else

                                    ' A Specified flag of the trip itself is reached by
                                    ' VIAJE.<CAMPO>NO with a yes/no token.
                                    If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                        cParte2 = cParte2.Trim
                                        cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            cValor = "F"
                                        Else
                                            cValor = "T"
                                        End If
                                    End If

                                    ' VIAJE with no second part looks up an empty name on
                                    ' ViajeType, finds nothing and returns 199, after the trip
                                    ' object has already been created.
                                    oPropiedad = GetType(rcAFIPTest.ViajeType).GetProperty(cParte2, _
                                          Reflection.BindingFlags.Instance Or _
                                          Reflection.BindingFlags.Public Or _
                                          Reflection.BindingFlags.IgnoreCase)


                                    cTipo = oPropiedad.PropertyType.FullName.ToUpper

                                    Select Case cTipo
                                        Case "System.Int64".ToUpper
                                            ' Writes go to the test trip object, and nIndice is
                                            ' ignored.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, CLng(cValor), Nothing)
                                        Case "System.Int32".ToUpper
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, CInt(cValor), Nothing)
                                        Case "System.Int16".ToUpper
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, CShort(cValor), Nothing)
                                        Case "System.Decimal".ToUpper
                                            oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Trip decimals are read with the point as the decimal
                                            ' separator.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                        Case "System.DateTime".ToUpper
                                            ' Trip dates use the same eight-digit format.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        Case "System.Boolean".ToUpper
                                            bValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                bValor = True
                                            End If
                                            ' The trip Boolean receives bValor, never the text.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, bValor, Nothing)
                                        Case Else
                                            ' Other trip property types receive cValor as sent.
                                            oPropiedad.SetValue(Me.xrcRemito.viaje, cValor, Nothing)
                                    End Select

                            End Select

                        ' EM and MI are accepted in any case. Any other value must be an integer
                        ' and is stored as the enum value as is.
                        Case "tiporeceptor".ToUpper
                            Select Case cValor.ToUpper
                                Case "EM"   'default
                                    ' EM is matched after uppercasing, so "em" also selects it.
                                    xrcRemito.tipoReceptor = rcAFIPTest.TipoReceptorSimpleType.EM
                                Case "MI"   'multilateral
                                    xrcRemito.tipoReceptor = rcAFIPTest.TipoReceptorSimpleType.MI
                                Case Else
                                    ' Any second part is ignored for this key. A value that is not
                                    ' an integer makes CInt throw and gives 199.
                                    xrcRemito.tipoReceptor = CInt(cValor)
                            End Select

                        ' An empty or non-numeric code makes CInt throw and gives 199. A
                        ' fractional value is rounded by CInt rather than rejected.
                        Case "coddomdestino".ToUpper
                            ' Only the code is set here. codDomDestinoSpecified changes only
                            ' through CODDOMDESTINONO, so sending the code alone does not mark it
                            ' as present.
                            xrcRemito.codDomDestino = CInt(cValor)

                        Case "tipomovimiento".ToUpper
                            ' The value is not uppercased, so ENV, PLA, RED and REP must arrive in
                            ' capitals. A lowercase "env" reaches CInt, throws and gives 199.
                            Select Case cValor.ToString
                                ' cValor is never trimmed, so " ENV" with a leading space misses
                                ' this case, reaches CInt and fails with 199.
                                Case "ENV"
                                    xrcRemito.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.ENV
                                Case "PLA"
                                    xrcRemito.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.PLA
                                Case "RED"
                                    xrcRemito.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.RED
                                Case "REP"
                                    xrcRemito.tipoMovimiento = rcAFIPTest.TipoMovimientoSimpleType.REP
                                Case Else
                                    ' Codes other than the four names must be integers. "5" is
                                    ' stored as the enum value 5.
                                    xrcRemito.tipoMovimiento = CInt(cValor)
                            End Select

                        ' This flag accepts X as well as the usual tokens and sets the Specified
                        ' flag directly. Any other value, including an empty one, marks the code
                        ' as present.
                        Case "coddomdestinoNo".ToUpper
                            ' This key is matched before Case Else, so CODDOMDESTINONO never
                            ' reaches the generic NO rewrite. F, FALSO and 0 land in Case Else
                            ' here.
                            Select Case cValor.ToUpper
                                Case "VERDADERO", "X", "V", "T", "1"
                                    ' A true token, or X, marks the destination code as not
                                    ' present.
                                    xrcRemito.codDomDestinoSpecified = False
                                Case Else
                                    ' Anything that is not a true token, including an empty value,
                                    ' marks the code as present.
                                    xrcRemito.codDomDestinoSpecified = True
                            End Select

                        ' Fields of the remito itself. The NO rule is applied to the first part
                        ' because there is no second part.
                        Case Else

                            ' A two-part name whose first part is not a group, such as X.Y, is
                            ' handled here with X alone, and the second part is ignored.
                            If Right(cParte1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte1 = cParte1.Trim
                                cParte1 = cParte1.Substring(0, cParte1.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' A misspelt group name, such as RECEPTOR, arrives here and is looked
                            ' up as a remito property. It fails with 199 unless RemitoType has a
                            ' property of that name.
                            oPropiedad = GetType(rcAFIPTest.RemitoType).GetProperty(cParte1, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' Remito-level writes go straight to xrcRemito, and nIndice is
                                    ' ignored.
                                    oPropiedad.SetValue(Me.xrcRemito, CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito, CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRemito, CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Remito decimals follow the en-US rule: "1234.56" gives
                                    ' 1234.56.
                                    oPropiedad.SetValue(Me.xrcRemito, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Remito dates must be eight digits, year then month then day.
                                    oPropiedad.SetValue(Me.xrcRemito, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The remito Boolean receives the converted bValor.
                                    oPropiedad.SetValue(Me.xrcRemito, bValor, Nothing)
                                Case Else
                                    ' Other remito property types get the raw string.
                                    oPropiedad.SetValue(Me.xrcRemito, cValor, Nothing)
                            End Select

                    End Select
                Catch ex As Exception
                    ' Nothing is rolled back when the Catch runs. Objects created or fields set
                    ' before the throw, such as a new trip or a resized list, keep their changes.
                    Me.iUltimoNumeroError = 199
                    ' The parts are joined without separators and followed by the index. VIAJE,
                    ' VEHICULO, X, an empty fourth part and index 0 give "VIAJEVEHICULOX0". After
                    ' a NO rewrite the part appears with its specified ending.
                    Me.strUltimoMensajeError = ex.Message & " error propiedad" & cParte1 & cParte2 & cParte3 & cParte4 & nIndice.ToString
                    ' Setting bsalida here is the only way the method reports failure. The value
                    ' is returned after the mode branches close.
                    bsalida = False
                End Try

            Else
                ' *-----------------------------------------------------------------------------------------------*
                ' * si esta en modo productivo carga los objetos reales
                ' *-----------------------------------------------------------------------------------------------*

                Try
                    ' Production mirror of the test branch above, using the rcAFIP types. The same
                    ' order, sizing, token and format rules apply, and any change must be made in
                    ' both branches.
                    Select Case cParte1

                        ' Production writes go to xrcRealReceptores and never to the test list.
                        ' Receptors loaded while Modo was Test are not seen here.
                        Case "receptores".ToUpper
                            ' On first use in production this list also gets one Nothing slot, so
                            ' ITEMCANTIDAD must come first.
                            If Me.xrcRealReceptores Is Nothing = True Then
                                ReDim Me.xrcRealReceptores(0)
                            End If
                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    If CInt(cValor) = 0 Then
                                        ' Zero leaves the production receptor list as Nothing
                                        ' until the next call for this group.
                                        Me.xrcRealReceptores = Nothing
                                    Else
                                        ' Without Preserve, entries loaded before this
                                        ' ITEMCANTIDAD are lost. Send the count first, then the
                                        ' fields by index.
                                        ReDim Me.xrcRealReceptores(CInt(cValor) - 1)
                                        For j = 0 To CInt(cValor) - 1
                                            ' Each production receptor is a separate new
                                            ' rcAFIP.ReceptoresType.
                                            Me.xrcRealReceptores(j) = New rcAFIP.ReceptoresType
                                        Next
                                    End If
                                    ' The production count returns True without a property write,
                                    ' as in test.
                                    Return bsalida

                            End Select

                            ' The same NO rule as in the test branch: a true token stores
                            ' Specified False, a false token stores True.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' The lookup runs on the production ReceptoresType, so the field names
                            ' must exist on the rcAFIP type.
                            oPropiedad = GetType(rcAFIP.ReceptoresType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            ' The production type name picks the conversion branch in the same way
                            ' as in test.
                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' An index past the count given by ITEMCANTIDAD throws and
                                    ' becomes 199.
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    ' Values outside the Int32 range overflow and become 199.
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    ' Values outside the Int16 range overflow in CShort and become
                                    ' 199.
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    ' The separator is fixed to the point as in the test branch.
                                    ' "1,5" gives 15, not 1.5.
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Production dates need the same eight-digit format.
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' Only VERDADERO, V, T and 1 give True for production
                                    ' receptors.
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), bValor, Nothing)
                                Case Else
                                    ' Other production receptor property types receive the raw
                                    ' text.
                                    oPropiedad.SetValue(Me.xrcRealReceptores(nIndice), cValor, Nothing)
                            End Select

                        Case "registrarrecepcionmercaderia".ToUpper
                            If Me.xrcRealRegistrarRecepcionMercaderia Is Nothing = True Then
                                ' The production reception list starts as one Nothing slot if it
                                ' was never sized.
                                ReDim Me.xrcRealRegistrarRecepcionMercaderia(0)
                            End If

                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    If CInt(cValor) = 0 Then
                                        ' Zero leaves the production reception list as Nothing.
                                        Me.xrcRealRegistrarRecepcionMercaderia = Nothing
                                    Else
                                        ' The count is resized as in the test branch, and 0 leaves
                                        ' the list Nothing until the next call puts back one empty
                                        ' slot.
                                        ReDim Me.xrcRealRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                        ' i is reused as a loop counter, as in the test branch.
                                        For i = 0 To CInt(cValor) - 1
                                            Me.xrcRealRegistrarRecepcionMercaderia(i) = New rcAFIP.RecepcionMercaderiaType
                                        Next
                                    End If
                                    ' The count returns True, and fields follow by nIndice.
                                    Return bsalida

                            End Select

                            ' Production reception fields follow the same NO-to-specified rewrite.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If


                            ' The lookup runs on rcAFIP.RecepcionMercaderiaType.
                            oPropiedad = GetType(rcAFIP.RecepcionMercaderiaType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' Production reception writes use nIndice from 0 to count
                                    ' minus 1.
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Decimal text is read with the point as separator.
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Dates must be eight digits.
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The Boolean token rule matches the test branch.
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), bValor, Nothing)
                                Case Else
                                    ' The raw string goes to other property types.
                                    oPropiedad.SetValue(Me.xrcRealRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                            End Select


                        Case "autorizarremito".ToUpper
                            ' A and D, in any case, pick the named members. Any other value must
                            ' be an integer, and the part after the dot is not read.
                            Me.xrcRealAutorizarRemito = New rcAFIP.AutorizacionSimpleType
                            Select Case cValor.ToUpper
                                Case "A"
                                    xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.A
                                Case "D"
                                    xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.D
                                Case Else
                                    ' Under Option Strict Off the integer converts to the
                                    ' enumeration without a member check.
                                    xrcRealAutorizarRemito = CInt(cValor)
                            End Select


                        Case "arrayMercaderia".ToUpper, "mercaderia".ToUpper, "arrayMercaderias".ToUpper, "mercaderias".ToUpper

                            ' The new slot holds Nothing until ITEMCANTIDAD creates the items.
                            If xrcRealRemito.arrayMercaderias Is Nothing = True Then
                                ' The one-slot array is written into the production remito's own
                                ' member.
                                ReDim xrcRealRemito.arrayMercaderias(0)
                            End If
                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    If CInt(cValor) = 0 Then
                                        ' Zero removes the mercaderias list from the production
                                        ' remito.
                                        Me.xrcRealRemito.arrayMercaderias = Nothing
                                    Else
                                        ' Items already loaded are discarded by this resize.
                                        ReDim Me.xrcRealRemito.arrayMercaderias(CInt(cValor) - 1)
                                        For j = 0 To CInt(cValor) - 1
                                            ' Each production item is a new rcAFIP.MercaderiaType.
                                            Me.xrcRealRemito.arrayMercaderias(j) = New rcAFIP.MercaderiaType
                                        Next
                                    End If
                                    ' The count returns True without writing any field.
                                    Return bsalida
                            End Select

                            ' Production item fields follow the same NO rewrite.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' The lookup runs on rcAFIP.MercaderiaType.
                            oPropiedad = GetType(rcAFIP.MercaderiaType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' An out-of-range nIndice throws and becomes 199.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Item decimals use the point as decimal separator.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Item dates need the eight-digit format.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' Only the true tokens give True.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), bValor, Nothing)
                                Case Else
                                    ' Other item property types get the raw text.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayMercaderias(nIndice), cValor, Nothing)
                            End Select
                            '**************************************************************
                            '*** ARRAY DE CONTIENGENCIAS
                            '**************************************************************
                        Case "arrayContingencias".ToUpper, "Contingencias".ToUpper, "arrayContingencia".ToUpper, "Contingencia".ToUpper

                            ' The four spellings share one list, and ITEMCANTIDAD replaces it
                            ' entirely.
                            If xrcRealRemito.arrayContingencias Is Nothing = True Then
                                ' On first use the contingency list gets one Nothing slot.
                                ReDim xrcRealRemito.arrayContingencias(0)
                            End If
                            Select Case cParte2
                                Case "ITEMCANTIDAD"
                                    If CInt(cValor) = 0 Then
                                        ' Zero removes the production contingency list.
                                        Me.xrcRealRemito.arrayContingencias = Nothing
                                    Else
                                        ReDim Me.xrcRealRemito.arrayContingencias(CInt(cValor) - 1)
                                        For j = 0 To CInt(cValor) - 1
                                            ' Each production contingency is a new
                                            ' rcAFIP.ContingenciaType.
                                            Me.xrcRealRemito.arrayContingencias(j) = New rcAFIP.ContingenciaType
                                        Next
                                    End If
                                    ' The count returns True with no field written.
                                    Return bsalida
                            End Select

                            ' Production contingency fields follow the same NO rewrite.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' The lookup runs on rcAFIP.ContingenciaType.
                            oPropiedad = GetType(rcAFIP.ContingenciaType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' nIndice must lie within the sized list, or the call gives
                                    ' 199.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Decimals use the point as separator.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Dates must be eight digits.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The Boolean token rule is unchanged from test.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), bValor, Nothing)
                                Case Else
                                    ' Other property types receive cValor unchanged.
                                    oPropiedad.SetValue(Me.xrcRealRemito.arrayContingencias(nIndice), cValor, Nothing)
                            End Select

                        ' Each key fills datosEmision, and nIndice is not used.
                        Case "datosAutorizacion".ToUpper, "datosmemision".ToUpper, "datosemision".ToUpper

                            If xrcRealRemito.datosEmision Is Nothing = True Then
                                ' Production datosEmision is created on first use and kept until
                                ' LIMPIAR replaces the remito.
                                xrcRealRemito.datosEmision = New rcAFIP.DatosEmisionType
                            End If


                            Select Case cParte2
                            End Select

                            ' The NO rule applies to production datosEmision fields.
                            If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                cParte2 = cParte2.Trim
                                cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If


                            ' The lookup runs on rcAFIP.DatosEmisionType.
                            oPropiedad = GetType(rcAFIP.DatosEmisionType).GetProperty(cParte2, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)

                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' Writes go to the single production datosEmision, and nIndice
                                    ' is ignored.
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Decimals use the point as separator.
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Dates need the eight-digit form.
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The converted Boolean is stored.
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, bValor, Nothing)
                                Case Else
                                    ' Other property types receive the raw text.
                                    oPropiedad.SetValue(Me.xrcRealRemito.datosEmision, cValor, Nothing)
                            End Select

                        Case "viaje".ToUpper

                            ' The trip and vehicle are created on first use and kept until
                            ' LIMPIAR.
                            If xrcRealRemito.viaje Is Nothing = True Then
                                ' The production trip is created even if the field lookup that
                                ' follows fails.
                                xrcRealRemito.viaje = New rcAFIP.ViajeType
                            End If

                            Select Case cParte2
                                Case "vehiculo".ToUpper

                                    If xrcRealRemito.viaje.vehiculo Is Nothing = True Then
                                        ' The production vehicle is likewise created before its
                                        ' field is looked up.
                                        xrcRealRemito.viaje.vehiculo = New rcAFIP.VehiculoType
                                    End If

                                    Select Case cParte3

                                    End Select

                                    ' The NO rule is applied to the third part, which names the
                                    ' vehicle field.
                                    If Right(cParte3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                        cParte3 = cParte3.Trim
                                        cParte3 = cParte3.Substring(0, cParte3.Length - 2) & "specified"

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            cValor = "F"
                                        Else
                                            cValor = "T"
                                        End If
                                    End If

                                    ' The third part names the field on rcAFIP.VehiculoType. An
                                    ' empty third part gives 199.
                                    oPropiedad = GetType(rcAFIP.VehiculoType).GetProperty(cParte3, _
                                          Reflection.BindingFlags.Instance Or _
                                          Reflection.BindingFlags.Public Or _
                                          Reflection.BindingFlags.IgnoreCase)


                                    cTipo = oPropiedad.PropertyType.FullName.ToUpper

                                    Select Case cTipo
                                        Case "System.Int64".ToUpper
                                            ' Vehicle writes go to the single production vehicle,
                                            ' and nIndice is ignored.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, CLng(cValor), Nothing)
                                        Case "System.Int32".ToUpper
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, CInt(cValor), Nothing)
                                        Case "System.Int16".ToUpper
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, CShort(cValor), Nothing)
                                        Case "System.Decimal".ToUpper
                                            oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Vehicle decimals use the point as separator.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                        Case "System.DateTime".ToUpper
                                            ' Vehicle dates must be eight digits.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        Case "System.Boolean".ToUpper
                                            bValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                bValor = True
                                            End If
                                            ' The vehicle Boolean gets the converted bValor.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, bValor, Nothing)
                                        Case Else
                                            ' Other vehicle property types receive the raw text.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje.vehiculo, cValor, Nothing)
                                    End Select

                                ' Any second part other than VEHICULO is a field of the production
                                ' trip.
                                Case Else

                                    ' The NO rule here works on the second part, which names the
                                    ' trip field.
                                    If Right(cParte2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                        cParte2 = cParte2.Trim
                                        cParte2 = cParte2.Substring(0, cParte2.Length - 2) & "specified"

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            cValor = "F"
                                        Else
                                            cValor = "T"
                                        End If
                                    End If

                                    ' VIAJE with no second part looks up an empty name and ends in
                                    ' 199.
                                    oPropiedad = GetType(rcAFIP.ViajeType).GetProperty(cParte2, _
                                          Reflection.BindingFlags.Instance Or _
                                          Reflection.BindingFlags.Public Or _
                                          Reflection.BindingFlags.IgnoreCase)


                                    cTipo = oPropiedad.PropertyType.FullName.ToUpper

                                    Select Case cTipo
                                        Case "System.Int64".ToUpper
                                            ' Trip writes go to the single production trip.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, CLng(cValor), Nothing)
                                        Case "System.Int32".ToUpper
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, CInt(cValor), Nothing)
                                        Case "System.Int16".ToUpper
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, CShort(cValor), Nothing)
                                        Case "System.Decimal".ToUpper
                                            oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Trip decimals use the point as separator.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                        Case "System.DateTime".ToUpper
                                            ' Trip dates need the eight-digit form.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        Case "System.Boolean".ToUpper
                                            bValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                bValor = True
                                            End If
                                            ' The trip Boolean gets bValor.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, bValor, Nothing)
                                        Case Else
                                            ' Other trip property types get cValor unchanged.
                                            oPropiedad.SetValue(Me.xrcRealRemito.viaje, cValor, Nothing)
                                    End Select

                            End Select

                        Case "tiporeceptor".ToUpper
                            Select Case cValor.ToUpper
                                Case "EM"   'default
                                    ' EM and MI match in any case after uppercasing.
                                    xrcRealRemito.tipoReceptor = rcAFIP.TipoReceptorSimpleType.EM
                                Case "MI"   'multilateral
                                    xrcRealRemito.tipoReceptor = rcAFIP.TipoReceptorSimpleType.MI
                                Case Else
                                    ' Other values must be integers, or CInt throws and the call
                                    ' gives 199.
                                    xrcRealRemito.tipoReceptor = CInt(cValor)
                            End Select

                        Case "coddomdestino".ToUpper
                            ' Only the code is stored here. Its Specified flag changes only
                            ' through CODDOMDESTINONO.
                            xrcRealRemito.codDomDestino = CInt(cValor)

                        Case "tipomovimiento".ToUpper
                            ' Values are case-sensitive: only the capital codes match. Any other
                            ' value must be an integer.
                            Select Case cValor.ToString
                                ' cValor is not trimmed, so a padded code misses these cases and
                                ' fails in CInt.
                                Case "ENV"
                                    xrcRealRemito.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.ENV
                                Case "PLA"
                                    xrcRealRemito.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.PLA
                                Case "RED"
                                    xrcRealRemito.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.RED
                                Case "REP"
                                    xrcRealRemito.tipoMovimiento = rcAFIP.TipoMovimientoSimpleType.REP
                                Case Else
                                    ' A numeric value is stored as the enum value with no member
                                    ' check.
                                    xrcRealRemito.tipoMovimiento = CInt(cValor)
                            End Select

                        ' X is accepted here in addition to the shared tokens. Any other value
                        ' marks the code as present.
                        Case "coddomdestinoNo".ToUpper
                            ' This case is reached before Case Else, so the generic NO rule never
                            ' handles CODDOMDESTINONO.
                            Select Case cValor.ToUpper
                                Case "VERDADERO", "X", "V", "T", "1"
                                    ' A true token, or X, marks the production destination code as
                                    ' not present.
                                    xrcRealRemito.codDomDestinoSpecified = False
                                Case Else
                                    ' Any other value, including FALSO and the empty string, marks
                                    ' it as present.
                                    xrcRealRemito.codDomDestinoSpecified = True
                            End Select

                        Case Else

                            ' Remito-level fields. The NO rule is applied to the first part.
                            If Right(cParte1, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                ' A two-part name whose first part is not a group uses only the
                                ' first part here.
                                cParte1 = cParte1.Trim
                                cParte1 = cParte1.Substring(0, cParte1.Length - 2) & "specified"

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    cValor = "F"
                                Else
                                    cValor = "T"
                                End If
                            End If

                            ' A misspelt group name arrives here as a remito property and fails
                            ' with 199 unless one matches.
                            oPropiedad = GetType(rcAFIP.RemitoType).GetProperty(cParte1, _
                                  Reflection.BindingFlags.Instance Or _
                                  Reflection.BindingFlags.Public Or _
                                  Reflection.BindingFlags.IgnoreCase)


                            cTipo = oPropiedad.PropertyType.FullName.ToUpper

                            Select Case cTipo
                                Case "System.Int64".ToUpper
                                    ' Remito-level production writes go straight to xrcRealRemito,
                                    ' and nIndice is ignored.
                                    oPropiedad.SetValue(Me.xrcRealRemito, CLng(cValor), Nothing)
                                Case "System.Int32".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito, CInt(cValor), Nothing)
                                Case "System.Int16".ToUpper
                                    oPropiedad.SetValue(Me.xrcRealRemito, CShort(cValor), Nothing)
                                Case "System.Decimal".ToUpper
                                    oFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Decimals use the point as separator.
                                    oPropiedad.SetValue(Me.xrcRealRemito, System.Convert.ToDecimal(cValor, oFormatInfo), Nothing)
                                Case "System.DateTime".ToUpper
                                    ' Dates must be eight digits.
                                    oPropiedad.SetValue(Me.xrcRealRemito, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                Case "System.Boolean".ToUpper
                                    bValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        bValor = True
                                    End If
                                    ' The converted Boolean is stored.
                                    oPropiedad.SetValue(Me.xrcRealRemito, bValor, Nothing)
                                Case Else
                                    ' Other remito property types receive the raw text.
                                    oPropiedad.SetValue(Me.xrcRealRemito, cValor, Nothing)
                            End Select

                    End Select
                Catch ex As Exception
                    ' As in test, objects created or fields written before the exception keep
                    ' their changes.
                    Me.iUltimoNumeroError = 199
                    ' The parts are joined with no separator, followed by nIndice, as in the test
                    ' branch.
                    Me.strUltimoMensajeError = ex.Message & " error propiedad" & cParte1 & cParte2 & cParte3 & cParte4 & nIndice.ToString
                    ' A False result here comes only from this Catch. Every other path in this
                    ' branch leaves bsalida True.
                    bsalida = False
                End Try
            End If

            ' False here means an exception was caught, and code 199 and the message were set.
            Return bsalida

        End If

    End Function


End Class
