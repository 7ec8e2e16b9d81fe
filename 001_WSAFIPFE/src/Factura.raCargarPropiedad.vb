Imports System.Xml.Serialization
Imports System.Reflection
Imports System.Math
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.ServiceModel
Imports QRCoder
Imports System.Web

Partial Public Class Factura
    ''' <summary>
    ''' Applies one text value to the request objects named by a dotted path, with nIndice choosing
    ''' the array slot. Example: "VIAJE.TRAMO.AUTOMOTOR.DOMINIOVEHICULO" with nIndice 0. Test mode
    ''' writes into the raAFIPTest and rhAFIPTest objects, and any other Modo writes into the raAFIP
    ''' and rhAFIP ones. Returns False only when an exception is caught, after storing error 199 and
    ''' a message; every other path returns True. nSubIndice is not read here.
    ''' </summary>
    Friend Function raCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean

        ' LIMPIAR starts a new document. It is checked before the trim below, so the word must
        ' arrive without surrounding spaces, although any letter case is accepted.
        If cTexto.ToUpper = ("LIMPIAR") Then
            ' Clearing the last error number and message means a failure recorded while loading
            ' the previous document is no longer reported once a new one starts. Later failures
            ' set both again through the catch blocks.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' The remito roots are recreated rather than set to Nothing. Later branches read
            ' arrayMercaderias, viaje and receptor on them without first checking the root.
            xraRemito = New raAFIPTest.RemitoBaseType
            ' The sub-objects are cleared so that the next path creating them starts empty.
            ' Without this, values from the previous document would carry over into the next
            ' request.
            xratransporteextranjero = Nothing
            ' Both test transport holders are cleared so the next transport field under an
            ' automotor starts a new object. Without this, that automotor's Item would be set back
            ' to the previous document's transport with all its old values.
            xratransportenacional = Nothing
            xraRealtransporteextranjero = Nothing
            xraRealtransportenacional = Nothing
            xraRealconductorextranjero = Nothing
            xraRealConductorNacional = Nothing
            ' With the emission request set to Nothing, the next EMITIRREMITO, RCEMITIRREMITO or
            ' RAEMITIRREMITO path creates a new EmitirRemitoType before writing anything into it.
            xraEmitirRemito = Nothing
            ' The driver holders are reused by the automotor, EmitirRemito and ModificarConductor
            ' paths alike. Clearing them here is the only point at which a driver entered for one
            ' of those requests stops appearing in the others.
            xraconductorextranjero = Nothing
            xraConductorNacional = Nothing
            ' The receptor on the new remito already starts empty because the remito was recreated
            ' above. Clearing these holders as well means the next RECEPTOR.ITEM path builds both
            ' the receptor and its national or foreign part from scratch.
            xrareceptorextranjero = Nothing
            xraReceptorNacional = Nothing
            xraRealreceptorextranjero = Nothing
            xraRealreceptornacional = Nothing
            ' This production emission request is rebuilt on the next production emission path, in
            ' the same way as the test one.
            xraRealEmitirRemito = Nothing
            ' The array is reset to one slot holding Nothing, not to an empty array.
            xrhRegistrarRecepcionMercaderia = New rhAFIPTest.MercaderiaKgType(0) {}


            ' The production remito is recreated for the same reason as the test one. The
            ' production merchandise and receptor branches read arrayMercaderias and receptor on
            ' it directly.
            xraRealRemito = New raAFIP.RemitoBaseType
            xraInformarContigencia = Nothing
            xraRealInformarContigencia = Nothing

            ' The ModificarConductor holders are cleared so the next such path builds a new
            ' request with a new conductor, instead of adding fields to the previous document's
            ' request.
            xramodificarconductor = Nothing
            xraRealmodificarconductor = Nothing

            ' Like the test array above, this production array is left with one slot holding
            ' Nothing rather than being emptied.
            xrhRealRegistrarRecepcionMercaderia = New rhAFIP.MercaderiaKgType(0) {}
            ' Setting the shared merchandise arrays to Nothing makes the next merchandise path
            ' redimension them to a single empty slot. That is why the count must still be sent
            ' before any item field after LIMPIAR.
            xraRegistrarRecepcionMercaderia = Nothing
            xraRealRegistrarRecepcionMercaderia = Nothing
            ' Clearing the vehicle holders forces the next ferroviario or automotor path to build
            ' a fresh instance. Vehicle fields from the previous document are therefore not
            ' reattached to the new trip.
            xraferroviario = Nothing
            xraautomotor = Nothing
            ' xrhRealRemito is not recreated here, so its viaje.vehiculo.Item still points at the
            ' previous production vehicle. That stays the case until the next ferroviario or
            ' automotor path assigns the new instance.
            xrhRealferroviario = Nothing
            xrhRealautomotor = Nothing


            ' This reset does not touch xrhAutorizarRemito, xrhRealAutorizarRemito or
            ' xrhRealRemito. Those keep what the previous document put in them.
            Return True
        End If


        Dim cPropiedad As String
        ' The five segment variables receive the path parts in order, first to fifth, and every
        ' branch below selects on them level by level.
        Dim cSubPropiedad, cSubPropiedad2, cSubPropiedad3, cSubPropiedad4, cSubPropiedad5 As String
        ' nPosicion holds the index of the next dot, or -1 when none remains. It is reused by all
        ' five splitting blocks.
        Dim nPosicion As Integer

        ' Each segment starts as "". A path with fewer parts leaves the later ones empty. A Select
        ' whose Case Else then looks up a property finds none for an empty name, and the call ends
        ' as error 199. A Select with no Case Else simply does nothing.
        cSubPropiedad = ""
        cSubPropiedad2 = ""
        cSubPropiedad3 = ""
        cSubPropiedad4 = ""
        cSubPropiedad5 = ""

        ' Only the path is trimmed and upper-cased. cValor keeps its case and spaces, and each
        ' comparison on it applies ToUpper where needed. Every Case label is compared with
        ' upper-case text, which is why each literal carries .ToUpper.
        cTexto = cTexto.Trim.ToUpper
        cPropiedad = ""
        ' Preset to True so that the Exit Function paths and every path that finishes without an
        ' exception return True.
        raCargarPropiedad = True
        ' Each of the five blocks peels off the text before the next dot. Example:
        ' "RECEPTOR.ITEM.RECEPTORNACIONAL.CUITRECEPTOR" gives RECEPTOR, ITEM, RECEPTORNACIONAL,
        ' CUITRECEPTOR and "". A missing segment becomes "", and anything after a fifth dot is
        ' discarded. Segments are not trimmed one by one, so a space after a dot stays in the
        ' name.
        nPosicion = cTexto.IndexOf(".")
        ' IndexOf gives -1 when no dot remains. Example: "VIAJE.TRAMO.ITEMCANTIDAD" has its first
        ' dot at 5, so the first segment is VIAJE and cTexto becomes "TRAMO.ITEMCANTIDAD".
        If nPosicion >= 0 Then
            cSubPropiedad = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            ' With no dot, the whole remaining text becomes the segment and cTexto becomes "", so
            ' every later block also yields "". Example: "ESENTREGAMOSTRADOR" gives that one
            ' segment and four empty ones.
            cSubPropiedad = cTexto
            cTexto = ""
        End If
        ' Continuing the example, "TRAMO.ITEMCANTIDAD" has its dot at 5. This gives TRAMO and
        ' leaves "ITEMCANTIDAD".
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSubPropiedad2 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cSubPropiedad2 = cTexto
            cTexto = ""
        End If
        ' The third block finds no dot in "ITEMCANTIDAD", so that word becomes the third segment
        ' and the fourth and fifth stay "".
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSubPropiedad3 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cSubPropiedad3 = cTexto
            cTexto = ""
        End If
        ' The fourth segment names a field on the vehicle, driver or receptor sub-objects, or one
        ' of the sub-objects under an automotor.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSubPropiedad4 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cSubPropiedad4 = cTexto
            cTexto = ""
        End If
        ' The fifth segment is read only under VIAJE. It holds the automotor sub-object fields in
        ' test and the locomotive, wagon and trailer array entries in production.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSubPropiedad5 = cTexto.Substring(0, nPosicion)
            ' After a fifth dot, cTexto keeps the rest of the path, but nothing below reads it.
            cTexto = cTexto.Substring(nPosicion + 1)
        Else
            cSubPropiedad5 = cTexto
            cTexto = ""
        End If


        ' pi and tn are reassigned by each branch that sets a property by reflection. pi holds the
        ' property found by name, and tn the upper-cased full name of its type, which picks the
        ' conversion.
        Dim pi As PropertyInfo
        Dim tn As String

        ' Test and production keep separate object trees. Values loaded in one mode are invisible
        ' to the other.
        If Modo = modoFiscal.Test Then
            ' All test-mode work sits inside one Try. An exception at any depth abandons the rest
            ' of the path and goes to the single catch at the end of this branch.
            Try
                Select Case cSubPropiedad

                    ' All seven operation names fill one shared array of
                    ' MercaderiaOrdenCantidadType. Only one of these requests can be built at a
                    ' time, and a second ITEMCANTIDAD replaces whatever the first one filled.
                    Case "registrarRecepcionMercaderia".ToUpper,
                        "arrayMercaderiaPerdida".ToUpper,
                        "confirmarRecepcionMercaderia".ToUpper,
                        "informarcontingencia".ToUpper,
                        "rcinformarcontingencia".ToUpper,
                        "raconfirmarExportacionMercaderia".ToUpper,
                        "rcconfirmarExportacionMercaderia".ToUpper


                        ' This creates a one-slot array whose slot is Nothing. A field sent before
                        ' ITEMCANTIDAD therefore has no object to write to and ends as error 199.
                        ' ITEMCANTIDAD must come first for every operation sharing this array.
                        If xraRegistrarRecepcionMercaderia Is Nothing Then
                            ReDim xraRegistrarRecepcionMercaderia(0)
                        End If
                        ' The second segment is either the count keyword or the name of a property
                        ' on the item at slot nIndice.
                        Select Case cSubPropiedad2

                            Case "ITEMCANTIDAD"
                                Dim i As Integer

                                ' A count of 0 removes the whole array, so the element is left out
                                ' of the request. Non-numeric text makes CInt throw, and the call
                                ' ends as error 199.
                                If CInt(cValor) = 0 Then
                                    ' Exit Function leaves with the True preset earlier, so
                                    ' clearing the array counts as success.
                                    xraRegistrarRecepcionMercaderia = Nothing
                                    Exit Function
                                End If

                                ' ReDim without Preserve discards items already filled, so the
                                ' count must be sent once, before the items. Example: "3" gives
                                ' slots 0 to 2, each a new empty item, and nIndice must then stay
                                ' between 0 and 2.
                                ReDim xraRegistrarRecepcionMercaderia(CInt(cValor) - 1)

                                ' CInt(cValor) is evaluated again for the loop bound and gives the
                                ' same number. Every slot from 0 to the count minus one gets its
                                ' own new item, so items never share values.
                                For i = 0 To CInt(cValor) - 1
                                    xraRegistrarRecepcionMercaderia(i) = New raAFIPTest.MercaderiaOrdenCantidadType
                                Next
                                Exit Function

                            Case Else
                                ' A field ending in NO that comes with a yes/no value addresses
                                ' the paired Specified flag, not the field itself. Any other value
                                ' leaves the name unchanged, so a real field whose name ends in NO
                                ' still receives its own value. The values recognized here are
                                ' VERDADERO, FALSO, V, F, T, 1 and 0, ignoring case.
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    ' Example: CODDOMRECEPTORNO becomes CODDOMRECEPTORspecified.
                                    ' The mixed case is harmless because the property lookup below
                                    ' ignores case.
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    ' The sense is inverted: a true value on a field ending in NO
                                    ' means "not specified". So VERDADERO, 1, V or T write "F",
                                    ' which later becomes False. FALSO, F or 0 write "T", which
                                    ' later becomes True. Example: CODDOMRECEPTORNO with "1" sets
                                    ' the matching Specified flag to False.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Only public instance properties are found, and the name must
                                ' match after the upper-casing done above. An unknown name leaves
                                ' pi as Nothing, so the next line throws and the call ends with
                                ' error 199 and False.
                                pi = GetType(raAFIPTest.MercaderiaOrdenCantidadType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                ' The conversion is chosen by the CLR full name of the property
                                ' type. Any type not listed, enums included, receives the raw
                                ' string. That only succeeds for String properties; any other type
                                ' throws into the catch.
                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' CLng and CInt throw on empty or non-numeric text. An empty
                                    ' value for a numeric field is reported as error 199, never
                                    ' stored as 0.
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    ' CInt, CLng and CShort accept text with a fraction and round
                                    ' it to a whole number, with halves going to the even
                                    ' neighbour. "2.5" therefore stores 2 rather than failing.
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    ' CShort throws for values above 32767 or below -32768, and
                                    ' the call ends as error 199.
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ' en-US fixes the dot as the decimal separator whatever the
                                    ' machine culture is. Example: "1234.56" gives 1234.56, but
                                    ' "1234,56" takes the comma as a thousands separator and gives
                                    ' 123456, with no error.
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    ' The value must be exactly eight digits, year then month then
                                    ' day, with no separators; any other form throws. The stored
                                    ' time is midnight.
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    ' Only VERDADERO, 1, V and T count as true, ignoring case.
                                    ' FALSO, empty text and anything else give False without an
                                    ' error.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), lValor, Nothing)
                                Else
                                    pi.SetValue(xraRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                                End If
                        End Select

                    ' Cleared first, so a value that fails to convert leaves the field Nothing
                    ' rather than the previous authorization.
                    Case "autorizarremito".ToUpper
                        Me.xrhAutorizarRemito = Nothing

                        ' The value is upper-cased before matching, so "a" and "A" both pick A,
                        ' and "d" and "D" both pick D.
                        Select Case cValor.ToUpper
                            Case "A"
                                ' The enum member is stored directly and no property lookup
                                ' happens on this path. Any second or later path segment is
                                ' ignored.
                                xrhAutorizarRemito = rhAFIPTest.AutorizacionSimpleType.A
                            Case "D"
                                xrhAutorizarRemito = rhAFIPTest.AutorizacionSimpleType.D
                            Case Else
                                ' Any value other than A or D is taken as the numeric enum value.
                                ' Non-numeric text throws, and the field stays Nothing.
                                xrhAutorizarRemito = CInt(cValor)
                        End Select

                    ' These four spellings all reach the item array of the remito.
                    Case "arraymercaderia".ToUpper, "mercaderia".ToUpper, "arraymercaderias".ToUpper, "mercaderias".ToUpper

                        ' The same rule as the shared merchandise array applies: ITEMCANTIDAD must
                        ' precede any item field, because this slot starts as Nothing.
                        If xraRemito.arrayMercaderias Is Nothing Then
                            ReDim xraRemito.arrayMercaderias(0)
                        End If
                        ' The second segment works as in the shared merchandise array.
                        ' ITEMCANTIDAD sizes the array, and any other name is a MercaderiaAltaType
                        ' property on slot nIndice.
                        Select Case cSubPropiedad2

                            Case "ITEMCANTIDAD"
                                Dim i As Integer

                                ' A count of 0 leaves arrayMercaderias Nothing, so the remito
                                ' carries no merchandise element, and the True preset is returned.
                                If CInt(cValor) = 0 Then
                                    xraRemito.arrayMercaderias = Nothing
                                    Exit Function
                                End If

                                ' Resizing discards items already filled.
                                ReDim xraRemito.arrayMercaderias(CInt(cValor) - 1)

                                ' Each slot gets its own MercaderiaAltaType. Example: "2" gives
                                ' slots 0 and 1, filled independently by later calls with nIndice
                                ' 0 or 1.
                                For i = 0 To CInt(cValor) - 1
                                    xraRemito.arrayMercaderias(i) = New raAFIPTest.MercaderiaAltaType
                                Next
                                Exit Function

                            Case Else
                                ' The NO rule works here exactly as for the shared array. The name
                                ' is rewritten to its Specified form only when the value is one of
                                ' the seven yes/no words.
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A path with only MERCADERIA and no second segment looks up an
                                ' empty name here. No property matches, and the call ends as error
                                ' 199.
                                pi = GetType(raAFIPTest.MercaderiaAltaType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' The item is taken from arrayMercaderias at nIndice. An index
                                    ' at or above the count sent under ITEMCANTIDAD throws and
                                    ' ends as error 199, and nothing is written.
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), lValor, Nothing)
                                Else
                                    pi.SetValue(xraRemito.arrayMercaderias(nIndice), cValor, Nothing)
                                End If
                        End Select


                    Case "viaje".ToUpper
                        '' tipo viaje

                        If xraRemito.viaje Is Nothing Then
                            ' The trip is created on first use and kept until LIMPIAR replaces the
                            ' whole remito.
                            xraRemito.viaje = New raAFIPTest.ViajeType
                        End If


                        ' Under VIAJE the second segment is either TRAMO, which leads to the tramo
                        ' array and its vehicle, or any other name, which is set as a ViajeType
                        ' property.
                        Select Case cSubPropiedad2

                            Case "tramo".ToUpper
                                ' This Select has no Case Else. A third segment other than
                                ' ITEMCANTIDAD, FERROVIARIO or AUTOMOTOR changes nothing, and the
                                ' call returns True.
                                Select Case cSubPropiedad3

                                    ' The tramo count must precede any ferroviario or automotor
                                    ' field, because those write into tramo(nIndice). A count of 0
                                    ' removes the tramo array.
                                    Case "itemcantidad".ToUpper
                                        Dim i As Integer

                                        ' A count of 0 removes the tramo array, but the vehicle
                                        ' holders xraferroviario and xraautomotor keep their
                                        ' values.
                                        If CInt(cValor) = 0 Then
                                            xraRemito.viaje.tramo = Nothing
                                            Exit Function
                                        End If

                                        ' Resizing without Preserve drops existing tramos and the
                                        ' vehicles attached to them. The holders keep their field
                                        ' values, so the next ferroviario or automotor field
                                        ' reattaches the same object with its old values.
                                        ReDim xraRemito.viaje.tramo(CInt(cValor) - 1)

                                        For i = 0 To CInt(cValor) - 1
                                            ' Each tramo is a new TramoComplexType. Its Item stays
                                            ' empty until a ferroviario or automotor field is
                                            ' written for that index.
                                            xraRemito.viaje.tramo(i) = New raAFIPTest.TramoComplexType
                                        Next
                                        Exit Function


                                    Case "ferroviario".ToUpper
                                        ' One FerroviarioType instance lives in the field across
                                        ' calls and across tramo indexes. Every tramo that
                                        ' receives a ferroviario field points at this same object
                                        ' and shares its values.
                                        If xraferroviario Is Nothing Then
                                            xraferroviario = New raAFIPTest.FerroviarioType
                                        End If

                                        ' This Select has only a Case Else, so every fourth
                                        ' segment is taken as a FerroviarioType property name.
                                        Select Case cSubPropiedad4

                                            Case Else
                                                If Right(cSubPropiedad4, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                                    cSubPropiedad4 = cSubPropiedad4.Trim
                                                    cSubPropiedad4 = cSubPropiedad4.Substring(0, cSubPropiedad4.Length - 2) & "specified"

                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                pi = GetType(raAFIPTest.FerroviarioType).GetProperty(cSubPropiedad4, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                                tn = pi.PropertyType.FullName.ToUpper
                                                If tn = "SYSTEM.INT64" Then
                                                    ' The value goes to the shared ferroviario holder,
                                                    ' not to the tramo directly. The tramo picks it up
                                                    ' through the assignment after this chain.
                                                    pi.SetValue(xraferroviario, CLng(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT32" Then
                                                    pi.SetValue(xraferroviario, CInt(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT16" Then
                                                    pi.SetValue(xraferroviario, CShort(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                                    Dim ni As System.Globalization.NumberFormatInfo
                                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                                    pi.SetValue(xraferroviario, Convert.ToDecimal(cValor, ni), Nothing)
                                                ElseIf tn = "SYSTEM.DATETIME" Then
                                                    pi.SetValue(xraferroviario, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                                    Dim lValor As Boolean
                                                    lValor = False
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        lValor = True
                                                    End If
                                                    pi.SetValue(xraferroviario, lValor, Nothing)
                                                Else
                                                    pi.SetValue(xraferroviario, cValor, Nothing)
                                                End If

                                                ' This is reassigned after every field. It is always
                                                ' the same instance, so the only effect is that the
                                                ' tramo's vehicle follows the kind written last,
                                                ' ferroviario or automotor.
                                                xraRemito.viaje.tramo(nIndice).Item = xraferroviario

                                        End Select

                                    Case "automotor".ToUpper
                                        ' Like xraferroviario, one AutomotorType instance serves
                                        ' every tramo index, so automotor values set for one tramo
                                        ' show in every tramo that holds it.
                                        If xraautomotor Is Nothing Then
                                            xraautomotor = New raAFIPTest.AutomotorType
                                        End If

                                        ' The fourth segment under AUTOMOTOR either picks one of
                                        ' four sub-objects, which then take their property name
                                        ' from the fifth segment, or falls to a plain
                                        ' AutomotorType property.
                                        Select Case cSubPropiedad4
                                            Case "transportenacional".ToUpper

                                                If xratransportenacional Is Nothing Then
                                                    ' The national transport holder is created once and
                                                    ' kept. Fields sent in separate calls therefore
                                                    ' accumulate on the same object until LIMPIAR.
                                                    xratransportenacional = New raAFIPTest.TransporteNacionalComplexType
                                                End If
                                                ' Only a Case Else exists, so every fifth segment is
                                                ' taken as a TransporteNacionalComplexType property
                                                ' name.
                                                Select Case cSubPropiedad5

                                                    Case Else
                                                        If Right(cSubPropiedad5, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                                            cSubPropiedad5 = cSubPropiedad5.Trim
                                                            cSubPropiedad5 = cSubPropiedad5.Substring(0, cSubPropiedad5.Length - 2) & "specified"

                                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                                cValor = "F"
                                                            Else
                                                                cValor = "T"
                                                            End If
                                                        End If

                                                        ' A path that stops at TRANSPORTENACIONAL leaves the
                                                        ' fifth segment empty. No property matches, and the
                                                        ' call ends as error 199 before the automotor is
                                                        ' attached to the tramo.
                                                        pi = GetType(raAFIPTest.TransporteNacionalComplexType).GetProperty(cSubPropiedad5, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                                        tn = pi.PropertyType.FullName.ToUpper
                                                        If tn = "SYSTEM.INT64" Then
                                                            ' The converted value is written to the national
                                                            ' transport holder. The automotor receives that
                                                            ' holder through the Item assignment below.
                                                            pi.SetValue(xratransportenacional, CLng(cValor), Nothing)
                                                        ElseIf tn = "SYSTEM.INT32" Then
                                                            pi.SetValue(xratransportenacional, CInt(cValor), Nothing)
                                                        ElseIf tn = "SYSTEM.INT16" Then
                                                            pi.SetValue(xratransportenacional, CShort(cValor), Nothing)
                                                        ElseIf tn = "SYSTEM.DECIMAL" Then
                                                            Dim ni As System.Globalization.NumberFormatInfo
                                                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                                            pi.SetValue(xratransportenacional, Convert.ToDecimal(cValor, ni), Nothing)
                                                        ElseIf tn = "SYSTEM.DATETIME" Then
                                                            pi.SetValue(xratransportenacional, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                                                            Dim lValor As Boolean
                                                            lValor = False
                                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                                lValor = True
                                                            End If
                                                            pi.SetValue(xratransportenacional, lValor, Nothing)
                                                        Else
                                                            pi.SetValue(xratransportenacional, cValor, Nothing)
                                                        End If
                                                        ' xraautomotor.Item holds a single choice. Whichever
                                                        ' of transporte nacional, transporte extranjero,
                                                        ' conductor extranjero or conductor nacional was
                                                        ' written last is the one the automotor carries, and
                                                        ' the others are dropped from it.
                                                        xraautomotor.Item = xratransportenacional
                                                End Select
                                            ' Both spellings in this Case reach the same foreign
                                            ' transport holder.
                                            Case "trasnporteextranjero".ToUpper, "transporteextranjero".ToUpper
                                                If xratransporteextranjero Is Nothing Then
                                                    ' The foreign transport holder is created once and
                                                    ' kept until LIMPIAR, so fields sent across calls
                                                    ' build up on it.
                                                    xratransporteextranjero = New raAFIPTest.TransporteExtranjeroComplexType
                                                End If
                                                Select Case cSubPropiedad5

                                                    Case Else
                                                        If Right(cSubPropiedad5, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                                            cSubPropiedad5 = cSubPropiedad5.Trim
                                                            cSubPropiedad5 = cSubPropiedad5.Substring(0, cSubPropiedad5.Length - 2) & "specified"

                                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                                cValor = "F"
                                                            Else
                                                                cValor = "T"
                                                            End If
                                                        End If

                                                        ' The fifth segment is looked up on
                                                        ' TransporteExtranjeroComplexType. An empty or
                                                        ' unknown name ends as error 199.
                                                        pi = GetType(raAFIPTest.TransporteExtranjeroComplexType).GetProperty(cSubPropiedad5, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                                        tn = pi.PropertyType.FullName.ToUpper
                                                        If tn = "SYSTEM.INT64" Then
                                                            pi.SetValue(xratransporteextranjero, CLng(cValor), Nothing)
                                                        ElseIf tn = "SYSTEM.INT32" Then
                                                            pi.SetValue(xratransporteextranjero, CInt(cValor), Nothing)
                                                        ElseIf tn = "SYSTEM.INT16" Then
                                                            pi.SetValue(xratransporteextranjero, CShort(cValor), Nothing)
                                                        ElseIf tn = "SYSTEM.DECIMAL" Then
                                                            Dim ni As System.Globalization.NumberFormatInfo
                                                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                                            pi.SetValue(xratransporteextranjero, Convert.ToDecimal(cValor, ni), Nothing)
                                                        ElseIf tn = "SYSTEM.DATETIME" Then
                                                            pi.SetValue(xratransporteextranjero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                                                            Dim lValor As Boolean
                                                            lValor = False
                                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                                lValor = True
                                                            End If
                                                            pi.SetValue(xratransporteextranjero, lValor, Nothing)
                                                        Else
                                                            pi.SetValue(xratransporteextranjero, cValor, Nothing)
                                                        End If
                                                        ' This replaces a national transport or a driver
                                                        ' previously placed in the automotor's Item.
                                                        xraautomotor.Item = xratransporteextranjero
                                                End Select

                                            ' This foreign-driver holder is the same field the
                                            ' EmitirRemito and ModificarConductor paths use.
                                            ' Values set here also show in those requests until
                                            ' LIMPIAR.
                                            Case "conductorextranjero".ToUpper
                                                If xraconductorextranjero Is Nothing Then
                                                    xraconductorextranjero = New raAFIPTest.ConductorExtranjeroRequestType
                                                End If
                                                ' Unlike the transport cases, there is no inner
                                                ' Select here. The NO rule and the property lookup
                                                ' act on the fifth segment directly.
                                                If Right(cSubPropiedad5, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                                    cSubPropiedad5 = cSubPropiedad5.Trim
                                                    cSubPropiedad5 = cSubPropiedad5.Substring(0, cSubPropiedad5.Length - 2) & "specified"

                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                ' Any public ConductorExtranjeroRequestType property
                                                ' can be set here. The EmitirRemito and
                                                ' ModificarConductor paths accept only three named
                                                ' fields of the same object.
                                                pi = GetType(raAFIPTest.ConductorExtranjeroRequestType).GetProperty(cSubPropiedad5, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                                tn = pi.PropertyType.FullName.ToUpper
                                                If tn = "SYSTEM.INT64" Then
                                                    pi.SetValue(xraconductorextranjero, CLng(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT32" Then
                                                    pi.SetValue(xraconductorextranjero, CInt(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT16" Then
                                                    pi.SetValue(xraconductorextranjero, CShort(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                                    Dim ni As System.Globalization.NumberFormatInfo
                                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                                    pi.SetValue(xraconductorextranjero, Convert.ToDecimal(cValor, ni), Nothing)
                                                ElseIf tn = "SYSTEM.DATETIME" Then
                                                    pi.SetValue(xraconductorextranjero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                                    Dim lValor As Boolean
                                                    lValor = False
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        lValor = True
                                                    End If
                                                    pi.SetValue(xraconductorextranjero, lValor, Nothing)
                                                Else
                                                    pi.SetValue(xraconductorextranjero, cValor, Nothing)
                                                End If
                                                xraautomotor.Item = xraconductorextranjero

                                            ' The national-driver holder is also shared with the
                                            ' EmitirRemito and ModificarConductor paths, so a
                                            ' value set here appears in those requests.
                                            Case "conductornacional".ToUpper
                                                If xraConductorNacional Is Nothing Then
                                                    xraConductorNacional = New raAFIPTest.ConductorNacionalRequestType
                                                End If
                                                If Right(cSubPropiedad5, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                                    cSubPropiedad5 = cSubPropiedad5.Trim
                                                    cSubPropiedad5 = cSubPropiedad5.Substring(0, cSubPropiedad5.Length - 2) & "specified"

                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                ' Any public ConductorNacionalRequestType property
                                                ' can be set through the fifth segment. The emission
                                                ' and modification paths recognize only
                                                ' cuitConductor on this object.
                                                pi = GetType(raAFIPTest.ConductorNacionalRequestType).GetProperty(cSubPropiedad5, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                                tn = pi.PropertyType.FullName.ToUpper
                                                If tn = "SYSTEM.INT64" Then
                                                    pi.SetValue(xraConductorNacional, CLng(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT32" Then
                                                    pi.SetValue(xraConductorNacional, CInt(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT16" Then
                                                    pi.SetValue(xraConductorNacional, CShort(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                                    Dim ni As System.Globalization.NumberFormatInfo
                                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                                    pi.SetValue(xraConductorNacional, Convert.ToDecimal(cValor, ni), Nothing)
                                                ElseIf tn = "SYSTEM.DATETIME" Then
                                                    pi.SetValue(xraConductorNacional, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                                    Dim lValor As Boolean
                                                    lValor = False
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        lValor = True
                                                    End If
                                                    pi.SetValue(xraConductorNacional, lValor, Nothing)
                                                Else
                                                    pi.SetValue(xraConductorNacional, cValor, Nothing)
                                                End If
                                                ' Writing a national driver here replaces whatever
                                                ' transport or driver the automotor's Item held
                                                ' before.
                                                xraautomotor.Item = xraConductorNacional

                                            ' A fourth segment that names none of the sub-objects
                                            ' is treated as a plain AutomotorType property.
                                            Case Else
                                                If Right(cSubPropiedad4, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                                    cSubPropiedad4 = cSubPropiedad4.Trim
                                                    cSubPropiedad4 = cSubPropiedad4.Substring(0, cSubPropiedad4.Length - 2) & "specified"

                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                ' The fourth segment is looked up on AutomotorType.
                                                ' A path ending at AUTOMOTOR leaves it empty, and
                                                ' the call ends as error 199.
                                                pi = GetType(raAFIPTest.AutomotorType).GetProperty(cSubPropiedad4, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                                tn = pi.PropertyType.FullName.ToUpper
                                                If tn = "SYSTEM.INT64" Then
                                                    ' Values go to the automotor holder. The tramo at
                                                    ' nIndice receives it through the assignment after
                                                    ' this Select.
                                                    pi.SetValue(xraautomotor, CLng(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT32" Then
                                                    pi.SetValue(xraautomotor, CInt(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.INT16" Then
                                                    pi.SetValue(xraautomotor, CShort(cValor), Nothing)
                                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                                    Dim ni As System.Globalization.NumberFormatInfo
                                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                                    pi.SetValue(xraautomotor, Convert.ToDecimal(cValor, ni), Nothing)
                                                ElseIf tn = "SYSTEM.DATETIME" Then
                                                    pi.SetValue(xraautomotor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                                    Dim lValor As Boolean
                                                    lValor = False
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        lValor = True
                                                    End If
                                                    pi.SetValue(xraautomotor, lValor, Nothing)
                                                Else
                                                    pi.SetValue(xraautomotor, cValor, Nothing)
                                                End If
                                        End Select

                                        ' This runs after every automotor path. An exception above
                                        ' skips it, so if the very first automotor field fails,
                                        ' the tramo is left without its vehicle.
                                        xraRemito.viaje.tramo(nIndice).Item = xraautomotor
                                End Select

                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A second segment other than TRAMO is a ViajeType property, set
                                ' directly on the trip.
                                pi = GetType(raAFIPTest.ViajeType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' The trip was created above if missing, so the target object
                                    ' here is never Nothing.
                                    pi.SetValue(xraRemito.viaje, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRemito.viaje, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRemito.viaje, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRemito.viaje, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRemito.viaje, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRemito.viaje, lValor, Nothing)
                                Else
                                    pi.SetValue(xraRemito.viaje, cValor, Nothing)
                                End If

                        End Select

                    Case "emitirremito".ToUpper, "rcemitirremito".ToUpper, "raemitirremito".ToUpper

                        If xraEmitirRemito Is Nothing Then
                            ' Created on first use and shared by all three operation names, so
                            ' only one emission request is built at a time.
                            xraEmitirRemito = New raAFIPTest.EmitirRemitoType
                        End If

                        ' A second segment of CONDUCTOR leads to the driver objects, and any other
                        ' name is set as an EmitirRemitoType property.
                        Select Case cSubPropiedad2
                            Case "conductor".ToUpper
                                If xraEmitirRemito.transporte.conductor Is Nothing Then
                                    xraEmitirRemito.transporte.conductor = New raAFIPTest.ConductorRequestType
                                End If
                                ' The third segment picks the national driver, the foreign driver,
                                ' or a property of the ConductorRequestType itself.
                                Select Case cSubPropiedad3

                                    Case "conductornacional".ToUpper
                                        ' xraConductorNacional is the same instance used by the
                                        ' ModificarConductor paths below. A CUIT set through one
                                        ' request therefore appears in the other until LIMPIAR
                                        ' clears it.
                                        If xraConductorNacional Is Nothing Then
                                            xraConductorNacional = New raAFIPTest.ConductorNacionalRequestType
                                        End If
                                        Select Case cSubPropiedad4
                                            Case "cuitConductor".ToUpper


                                                ' Only cuitConductor is recognized at this level.
                                                ' Any other fourth segment changes nothing but still
                                                ' attaches the object below.
                                                xraConductorNacional.cuitConductor = CLng(cValor)

                                        End Select
                                        ' conductor.Item is a single choice between the nacional
                                        ' and extranjero objects. The last one written replaces
                                        ' the other.
                                        xraEmitirRemito.transporte.conductor.Item = xraConductorNacional

                                    Case "conductorextranjero".ToUpper
                                        If xraconductorextranjero Is Nothing Then
                                            xraconductorextranjero = New raAFIPTest.ConductorExtranjeroRequestType
                                        End If
                                        Select Case cSubPropiedad4
                                            ' Each of the three recognized names sets its field as
                                            ' text. A fourth segment naming none of them changes
                                            ' nothing but still attaches the object below.
                                            Case "apellidoConductor".ToUpper
                                                ' Foreign-driver fields are stored as text,
                                                ' unconverted.
                                                xraconductorextranjero.apellidoConductor = cValor

                                            Case "cedulaConductor".ToUpper
                                                xraconductorextranjero.cedulaConductor = cValor

                                            Case "nombreConductor".ToUpper
                                                xraconductorextranjero.nombreConductor = cValor


                                        End Select
                                        ' This replaces a national driver previously attached to
                                        ' the same conductor.
                                        xraEmitirRemito.transporte.conductor.Item = xraconductorextranjero
                                    ' A third segment other than the two driver kinds is taken as
                                    ' a ConductorRequestType property on the emission's conductor.
                                    Case Else
                                        If Right(cSubPropiedad3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                            cSubPropiedad3 = cSubPropiedad3.Trim
                                            cSubPropiedad3 = cSubPropiedad3.Substring(0, cSubPropiedad3.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        pi = GetType(raAFIPTest.ConductorRequestType).GetProperty(cSubPropiedad3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                        tn = pi.PropertyType.FullName.ToUpper
                                        If tn = "SYSTEM.INT64" Then
                                            ' The converted value is written to the conductor
                                            ' inside the emission request's transporte.
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, CLng(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT32" Then
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, CInt(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT16" Then
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, CShort(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.DECIMAL" Then
                                            Dim ni As System.Globalization.NumberFormatInfo
                                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, Convert.ToDecimal(cValor, ni), Nothing)
                                        ElseIf tn = "SYSTEM.DATETIME" Then
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                                            Dim lValor As Boolean
                                            lValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                lValor = True
                                            End If
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, lValor, Nothing)
                                        Else
                                            pi.SetValue(xraEmitirRemito.transporte.conductor, cValor, Nothing)
                                        End If
                                End Select

                            ' A second segment other than CONDUCTOR is set as a property of the
                            ' emission request itself.
                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The name is resolved against EmitirRemitoType. An empty or
                                ' unknown name ends as error 199.
                                pi = GetType(raAFIPTest.EmitirRemitoType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    pi.SetValue(xraEmitirRemito, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraEmitirRemito, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraEmitirRemito, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraEmitirRemito, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraEmitirRemito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraEmitirRemito, lValor, Nothing)
                                Else
                                    pi.SetValue(xraEmitirRemito, cValor, Nothing)
                                End If
                        End Select

                    Case "rcModificarConductor".ToUpper, "raModificarConductor".ToUpper, "ModificarConductor".ToUpper,
                        "ModificarConductor".ToUpper

                        If xramodificarconductor Is Nothing Then
                            ' Created on first use. All the ModificarConductor spellings share
                            ' this one object.
                            xramodificarconductor = New raAFIPTest.ModificarConductorType
                        End If

                        ' As in the emission path, CONDUCTOR leads to the drivers and any other
                        ' second segment is a ModificarConductorType property.
                        Select Case cSubPropiedad2
                            Case "conductor".ToUpper
                                ' Here the conductor sits directly on the modification request, so
                                ' it is created on first use and kept across calls.
                                If xramodificarconductor.conductor Is Nothing Then
                                    xramodificarconductor.conductor = New raAFIPTest.ConductorRequestType
                                End If
                                Select Case cSubPropiedad3

                                    Case "conductornacional".ToUpper
                                        ' This shares the instance with the EmitirRemito conductor
                                        ' paths above. Values written there are already present
                                        ' here.
                                        If xraConductorNacional Is Nothing Then
                                            xraConductorNacional = New raAFIPTest.ConductorNacionalRequestType
                                        End If
                                        Select Case cSubPropiedad4
                                            Case "cuitConductor".ToUpper


                                                ' CLng throws on empty or non-numeric text, and the
                                                ' call ends as error 199.
                                                xraConductorNacional.cuitConductor = CLng(cValor)

                                        End Select
                                        ' This replaces any foreign driver previously attached to
                                        ' the same conductor.
                                        xramodificarconductor.conductor.Item = xraConductorNacional

                                    Case "conductorextranjero".ToUpper
                                        If xraconductorextranjero Is Nothing Then
                                            xraconductorextranjero = New raAFIPTest.ConductorExtranjeroRequestType
                                        End If
                                        Select Case cSubPropiedad4
                                            ' The foreign-driver fields are stored as text. A
                                            ' fourth segment other than the three listed changes
                                            ' nothing but still attaches the driver below.
                                            Case "apellidoConductor".ToUpper
                                                xraconductorextranjero.apellidoConductor = cValor

                                            Case "cedulaConductor".ToUpper
                                                xraconductorextranjero.cedulaConductor = cValor

                                            Case "nombreConductor".ToUpper
                                                xraconductorextranjero.nombreConductor = cValor


                                        End Select
                                        ' This replaces a national driver previously attached to
                                        ' this conductor.
                                        xramodificarconductor.conductor.Item = xraconductorextranjero
                                    ' Other third segments are looked up as ConductorRequestType
                                    ' properties on the modification request's conductor.
                                    Case Else
                                        If Right(cSubPropiedad3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                            cSubPropiedad3 = cSubPropiedad3.Trim
                                            cSubPropiedad3 = cSubPropiedad3.Substring(0, cSubPropiedad3.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        pi = GetType(raAFIPTest.ConductorRequestType).GetProperty(cSubPropiedad3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                        tn = pi.PropertyType.FullName.ToUpper
                                        If tn = "SYSTEM.INT64" Then
                                            pi.SetValue(xramodificarconductor.conductor, CLng(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT32" Then
                                            pi.SetValue(xramodificarconductor.conductor, CInt(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT16" Then
                                            pi.SetValue(xramodificarconductor.conductor, CShort(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.DECIMAL" Then
                                            Dim ni As System.Globalization.NumberFormatInfo
                                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                            pi.SetValue(xramodificarconductor.conductor, Convert.ToDecimal(cValor, ni), Nothing)
                                        ElseIf tn = "SYSTEM.DATETIME" Then
                                            pi.SetValue(xramodificarconductor.conductor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                                            Dim lValor As Boolean
                                            lValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                lValor = True
                                            End If
                                            pi.SetValue(xramodificarconductor.conductor, lValor, Nothing)
                                        Else
                                            pi.SetValue(xramodificarconductor.conductor, cValor, Nothing)
                                        End If
                                End Select

                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A second segment other than CONDUCTOR is resolved on
                                ' ModificarConductorType and written to the modification request.
                                pi = GetType(raAFIPTest.ModificarConductorType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    pi.SetValue(xramodificarconductor, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xramodificarconductor, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xramodificarconductor, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xramodificarconductor, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xramodificarconductor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xramodificarconductor, lValor, Nothing)
                                Else
                                    pi.SetValue(xramodificarconductor, cValor, Nothing)
                                End If
                        End Select

                    Case "receptor".ToUpper

                        If xraRemito.receptor Is Nothing Then
                            ' The receptor is created on first use. Its Item starts empty until a
                            ' receptornacional or receptorextranjero field arrives.
                            xraRemito.receptor = New raAFIPTest.ReceptorComplexType
                        End If

                        ' ITEM leads to the national or foreign receptor, and any other second
                        ' segment is a ReceptorComplexType property.
                        Select Case cSubPropiedad2
                            Case "item".ToUpper

                                ' The receptor was created just above if missing, so this check
                                ' always finds it present.
                                If xraRemito.receptor Is Nothing Then
                                    xraRemito.receptor = New raAFIPTest.ReceptorComplexType
                                End If

                                ' This Select has no Case Else. A third segment other than the two
                                ' receptor kinds changes nothing, and the call returns True.
                                Select Case cSubPropiedad3
                                    Case "receptornacional".ToUpper
                                        If xraReceptorNacional Is Nothing Then
                                            xraReceptorNacional = New raAFIPTest.ReceptorNacionalComplexType
                                        End If
                                        Select Case cSubPropiedad4
                                            Case "codDomReceptor".ToUpper

                                                ' CInt throws on empty text, so the domicile code
                                                ' cannot be cleared this way.
                                                xraReceptorNacional.codDomReceptor = CInt(cValor)

                                            ' This inner Select has no generic NO rewrite, so the
                                            ' flag is handled here directly. VERDADERO, 1, V or T
                                            ' clear it, and every other value, including FALSO, 0
                                            ' or empty text, sets it.
                                            Case "codDomReceptorNO".ToUpper
                                                ' This first assignment is always overwritten by the
                                                ' If below, so the result depends only on the value.
                                                Me.xraReceptorNacional.codDomReceptorSpecified = True
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    xraReceptorNacional.codDomReceptorSpecified = False
                                                Else
                                                    xraReceptorNacional.codDomReceptorSpecified = True
                                                End If

                                            Case "cuitReceptor".ToUpper

                                                ' A CUIT needs CLng because its eleven digits exceed
                                                ' the Int32 range.
                                                xraReceptorNacional.cuitReceptor = CLng(cValor)

                                        End Select
                                        ' receptor.Item is a single choice. Writing any
                                        ' receptorextranjero field afterwards replaces this
                                        ' nacional receptor, and the reverse also holds.
                                        xraRemito.receptor.Item = xraReceptorNacional

                                    Case "receptorextranjero".ToUpper
                                        If xrareceptorextranjero Is Nothing Then
                                            xrareceptorextranjero = New raAFIPTest.ReceptorExtranjeroComplexType
                                        End If
                                        Select Case cSubPropiedad4
                                            Case "codigoAduana".ToUpper

                                                ' The customs code is kept as text, unconverted.
                                                xrareceptorextranjero.codigoAduana = cValor
                                            Case "cuitDespachante".ToUpper

                                                ' The broker CUIT is converted with CLng, so empty
                                                ' text ends as error 199.
                                                xrareceptorextranjero.cuitDespachante = CLng(cValor)
                                            ' The receptor's name and address are stored as text,
                                            ' unconverted.
                                            Case "denominacionReceptor".ToUpper

                                                xrareceptorextranjero.denominacionReceptor = cValor
                                            Case "domicilioReceptor".ToUpper

                                                xrareceptorextranjero.domicilioReceptor = cValor
                                        End Select
                                        ' This replaces a national receptor set earlier on the
                                        ' same remito.
                                        xraRemito.receptor.Item = xrareceptorextranjero

                                End Select

                            ' A second segment other than ITEM is resolved on ReceptorComplexType
                            ' and written to the remito's receptor.
                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                pi = GetType(raAFIPTest.ReceptorComplexType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    pi.SetValue(xraRemito.receptor, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRemito.receptor, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRemito.receptor, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRemito.receptor, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRemito.receptor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRemito.receptor, lValor, Nothing)
                                Else
                                    pi.SetValue(xraRemito.receptor, cValor, Nothing)
                                End If
                        End Select

                    Case "esentregamostrador".ToUpper

                        ' The value is compared as given, without ToUpper. Only "S" or "SI" in
                        ' capitals give S; lower case, empty text or anything else gives N without
                        ' an error.
                        Select Case cValor.ToString
                            Case "S", "SI"
                                ' Only this one field is written, and any further path segments
                                ' are ignored.
                                xraRemito.esEntregaMostrador = raAFIPTest.SiNoSimpleType.S
                            Case Else
                                xraRemito.esEntregaMostrador = raAFIPTest.SiNoSimpleType.N
                        End Select

                    ' A top-level segment that matches no case above is looked up as a property of
                    ' RemitoBaseType. The two-part NO rule applies here as well.
                    Case Else
                        If Right(cSubPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                            cSubPropiedad = cSubPropiedad.Trim
                            cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' Only the first segment is used at this level; further segments are
                        ' ignored.
                        pi = GetType(raAFIPTest.RemitoBaseType).GetProperty(cSubPropiedad, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                        tn = pi.PropertyType.FullName.ToUpper
                        If tn = "SYSTEM.INT64" Then
                            ' Values at this level are written onto the test remito that LIMPIAR
                            ' recreates.
                            pi.SetValue(xraRemito, CLng(cValor), Nothing)
                        ElseIf tn = "SYSTEM.INT32" Then
                            pi.SetValue(xraRemito, CInt(cValor), Nothing)
                        ElseIf tn = "SYSTEM.INT16" Then
                            pi.SetValue(xraRemito, CShort(cValor), Nothing)
                        ElseIf tn = "SYSTEM.DECIMAL" Then
                            Dim ni As System.Globalization.NumberFormatInfo
                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                            pi.SetValue(xraRemito, Convert.ToDecimal(cValor, ni), Nothing)
                        ElseIf tn = "SYSTEM.DATETIME" Then
                            pi.SetValue(xraRemito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                            Dim lValor As Boolean
                            lValor = False
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                lValor = True
                            End If
                            pi.SetValue(xraRemito, lValor, Nothing)
                        Else
                            pi.SetValue(xraRemito, cValor, Nothing)
                        End If
                End Select

            Catch ex As Exception
                ' Nothing is rolled back. Objects created on the way down, such as a new viaje or
                ' receptor, stay in place after a failure. The message runs the segments together
                ' with no separator and then appends nIndice. Example: path
                ' RECEPTOR.ITEM.RECEPTORNACIONAL.CUITRECEPTOR at index 0 gives the exception text
                ' followed by " error propiedadRECEPTORITEMRECEPTORNACIONALCUITRECEPTOR0". The
                ' fifth segment is not included, and a segment already rewritten to its Specified
                ' form appears in that form.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cSubPropiedad & cSubPropiedad2 & cSubPropiedad3 & cSubPropiedad4 & nIndice.ToString
                ' Only reached through the catch.
                raCargarPropiedad = False
            End Try

        Else

            ' Production work sits in its own Try. An exception at any depth skips the rest of the
            ' path, and objects created before it stay in place.
            Try
                Select Case cSubPropiedad

                    ' Production accepts only these three names for the merchandise array. The
                    ' contingency and export-confirmation names accepted in test fall to the
                    ' top-level lookup on RemitoBaseType here.
                    Case "registrarRecepcionMercaderia".ToUpper, "arraymercaderiaperdida".ToUpper, "confirmarRecepcionMercaderia".ToUpper

                        ' This is the production counterpart of the shared merchandise array, with
                        ' the same rule that ITEMCANTIDAD comes first.
                        If xraRealRegistrarRecepcionMercaderia Is Nothing Then
                            ' A missing array becomes one slot holding Nothing, so an item field
                            ' sent before the count has no object to write to.
                            ReDim xraRealRegistrarRecepcionMercaderia(0)
                        End If
                        Select Case cSubPropiedad2

                            Case "ITEMCANTIDAD"
                                Dim i As Integer

                                ' A count of 0 removes the array and returns the True preset.
                                If CInt(cValor) = 0 Then
                                    xraRealRegistrarRecepcionMercaderia = Nothing
                                    Exit Function
                                End If

                                ' Resizing discards items already filled.
                                ReDim xraRealRegistrarRecepcionMercaderia(CInt(cValor) - 1)

                                ' Each slot gets a new production MercaderiaOrdenCantidadType, so
                                ' items filled at different indexes stay independent.
                                For i = 0 To CInt(cValor) - 1
                                    xraRealRegistrarRecepcionMercaderia(i) = New raAFIP.MercaderiaOrdenCantidadType
                                Next
                                Exit Function

                            Case Else
                                ' The NO rule works as in test mode.
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Property names are resolved against the raAFIP type here, not
                                ' the test one.
                                pi = GetType(raAFIP.MercaderiaOrdenCantidadType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' The item is taken at nIndice. An index at or above the count
                                    ' throws and ends as error 199.
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), lValor, Nothing)
                                Else
                                    pi.SetValue(xraRealRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                                End If
                        End Select

                    Case "autorizarremito".ToUpper
                        ' Cleared first, so a failed conversion leaves the field Nothing.
                        Me.xrhRealAutorizarRemito = Nothing

                        ' The value is upper-cased, so lower-case a or d is accepted as well.
                        Select Case cValor.ToUpper
                            Case "A"
                                ' The production enum type is used here, so the test field is left
                                ' untouched.
                                xrhRealAutorizarRemito = rhAFIP.AutorizacionSimpleType.A
                            Case "D"
                                xrhRealAutorizarRemito = rhAFIP.AutorizacionSimpleType.D
                            Case Else
                                ' Non-numeric text throws here, and the field stays Nothing
                                ' because it was cleared just above.
                                xrhRealAutorizarRemito = CInt(cValor)
                        End Select

                    Case "arraymercaderia".ToUpper, "mercaderia".ToUpper, "arraymercaderias".ToUpper, "mercaderias".ToUpper

                        ' The production remito is never Nothing here, because LIMPIAR recreates
                        ' it.
                        If xraRealRemito.arrayMercaderias Is Nothing Then
                            ReDim xraRealRemito.arrayMercaderias(0)
                        End If
                        Select Case cSubPropiedad2

                            Case "ITEMCANTIDAD"
                                Dim i As Integer

                                ' A count of 0 removes the production merchandise array, and the
                                ' remito carries no such element.
                                If CInt(cValor) = 0 Then
                                    xraRealRemito.arrayMercaderias = Nothing
                                    Exit Function
                                End If

                                ReDim xraRealRemito.arrayMercaderias(CInt(cValor) - 1)

                                For i = 0 To CInt(cValor) - 1
                                    ' Each slot gets its own production MercaderiaAltaType.
                                    ' Example: "2" gives slots 0 and 1.
                                    xraRealRemito.arrayMercaderias(i) = New raAFIP.MercaderiaAltaType
                                Next
                                Exit Function

                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' An empty or unknown second segment finds no property on the
                                ' production MercaderiaAltaType and ends as error 199.
                                pi = GetType(raAFIP.MercaderiaAltaType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' The target is the production item at nIndice. An index
                                    ' beyond the count throws and ends as error 199.
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), lValor, Nothing)
                                Else
                                    pi.SetValue(xraRealRemito.arrayMercaderias(nIndice), cValor, Nothing)
                                End If
                        End Select


                    ' In production the trip is built on xrhRealRemito with rhAFIP types: a
                    ' vehiculo holding either a ferroviario or an automotor, with no tramo level.
                    ' Trip paths that work in test, such as VIAJE.TRAMO.ITEMCANTIDAD, do not apply
                    ' here and reach the ViajeType lookup instead.
                    Case "viaje".ToUpper
                        '' tipo viaje

                        If xrhRealRemito.viaje Is Nothing Then
                            ' This creates the trip on the rhAFIP remito held in xrhRealRemito,
                            ' which LIMPIAR does not recreate.
                            xrhRealRemito.viaje = New rhAFIP.ViajeType
                        End If


                        ' A second segment of VEHICULO leads to the production vehicle, and any
                        ' other name is set as a ViajeType property.
                        Select Case cSubPropiedad2

                            Case "vehiculo".ToUpper
                                If xrhRealRemito.viaje.vehiculo Is Nothing Then
                                    ' The vehicle is created on first use and kept across calls.
                                    xrhRealRemito.viaje.vehiculo = New rhAFIP.VehiculoType
                                End If

                                ' The third segment picks FERROVIARIO, AUTOMOTOR, or a property of
                                ' the VehiculoType itself.
                                Select Case cSubPropiedad3
                                    Case "ferroviario".ToUpper
                                        If xrhRealferroviario Is Nothing Then
                                            ' Kept across calls until LIMPIAR clears it.
                                            xrhRealferroviario = New rhAFIP.FerroviarioType
                                        End If

                                        ' This Select has no Case Else. A fourth segment other
                                        ' than the two array names changes nothing, but the
                                        ' ferroviario is still attached to the vehicle below.
                                        Select Case cSubPropiedad4

                                            Case "arrayIdLocomotora".ToUpper

                                                ' ITEMCANTIDAD in the fifth segment sizes the array.
                                                ' Any other fifth segment, an empty one included,
                                                ' writes the value into slot nIndice.
                                                Select Case cSubPropiedad5
                                                    Case "itemcantidad".ToUpper
                                                        ' A count of 0 removes the array. Otherwise every
                                                        ' slot is prefilled with "", so no slot is Nothing
                                                        ' until it is filled.
                                                        If CInt(cValor) = 0 Then
                                                            xrhRealferroviario.arrayIdLocomotora = Nothing
                                                        Else
                                                            ' Resizing discards identifiers already filled.
                                                            ' Example: "2" gives slots 0 and 1, each set to ""
                                                            ' by the loop below.
                                                            ReDim xrhRealferroviario.arrayIdLocomotora(CInt(cValor) - 1)
                                                            Dim i As Integer
                                                            For i = 0 To CInt(cValor) - 1
                                                                xrhRealferroviario.arrayIdLocomotora(i) = ""
                                                            Next
                                                        End If
                                                    Case Else

                                                        ' nIndice must be below the count sent earlier. A
                                                        ' larger index, or no count sent at all, throws and
                                                        ' ends as error 199.
                                                        xrhRealferroviario.arrayIdLocomotora(nIndice) = cValor

                                                End Select

                                            Case "arrayIdVagon".ToUpper

                                                Select Case cSubPropiedad5
                                                    Case "itemcantidad".ToUpper
                                                        ' The count rules match the locomotive array: 0
                                                        ' removes the array, and any other count makes that
                                                        ' many slots, each starting as "".
                                                        If CInt(cValor) = 0 Then
                                                            xrhRealferroviario.arrayIdVagon = Nothing
                                                        Else
                                                            ReDim xrhRealferroviario.arrayIdVagon(CInt(cValor) - 1)
                                                            Dim i As Integer
                                                            For i = 0 To CInt(cValor) - 1
                                                                xrhRealferroviario.arrayIdVagon(i) = ""
                                                            Next
                                                        End If
                                                    Case Else

                                                        ' The same index rule as for the locomotive array
                                                        ' applies.
                                                        xrhRealferroviario.arrayIdVagon(nIndice) = cValor

                                                End Select

                                        End Select

                                        ' The vehicle is attached after every ferroviario path,
                                        ' even when only a count was sent.
                                        xrhRealRemito.viaje.vehiculo.Item = xrhRealferroviario

                                    Case "automotor".ToUpper
                                        If xrhRealautomotor Is Nothing Then
                                            ' Kept across calls until LIMPIAR clears it.
                                            xrhRealautomotor = New rhAFIP.AutomotorType
                                        End If

                                        ' Under AUTOMOTOR only arrayDominioAcoplado, cuitconductor
                                        ' and dominiovehiculo are recognized. Any other fourth
                                        ' segment changes nothing, and the vehicle is still
                                        ' attached below.
                                        Select Case cSubPropiedad4
                                            Case "arrayDominioAcoplado".ToUpper

                                                Select Case cSubPropiedad5
                                                    Case "itemcantidad".ToUpper
                                                        If CInt(cValor) = 0 Then
                                                            xrhRealautomotor.arrayDominioAcoplado = Nothing
                                                        Else
                                                            ' Example: "3" gives three trailer slots, 0 to 2,
                                                            ' each set to "" until filled.
                                                            ReDim xrhRealautomotor.arrayDominioAcoplado(CInt(cValor) - 1)
                                                            Dim i As Integer
                                                            For i = 0 To CInt(cValor) - 1
                                                                xrhRealautomotor.arrayDominioAcoplado(i) = ""
                                                            Next
                                                        End If
                                                    Case Else

                                                        ' nIndice must be below the count sent under
                                                        ' ITEMCANTIDAD, or the call ends as error 199.
                                                        xrhRealautomotor.arrayDominioAcoplado(nIndice) = cValor
                                                End Select

                                            Case "cuitconductor".ToUpper

                                                If cValor = "" Then cValor = "0"

                                            Case "dominiovehiculo".ToUpper

                                                ' The vehicle domain is stored as given,
                                                ' unconverted.
                                                xrhRealautomotor.dominioVehiculo = cValor

                                        End Select

                                        ' This replaces a ferroviario previously attached to the
                                        ' same vehicle.
                                        xrhRealRemito.viaje.vehiculo.Item = xrhRealautomotor

                                    Case Else
                                        If Right(cSubPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                            cSubPropiedad = cSubPropiedad.Trim
                                            cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' A third segment naming neither vehicle kind is treated
                                        ' as a VehiculoType property.
                                        pi = GetType(rhAFIP.VehiculoType).GetProperty(cSubPropiedad3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                        ' The property found on VehiculoType is set on the vehicle
                                        ' created above. Numbers, decimals, dates and booleans go
                                        ' through the same conversions as elsewhere.
                                        tn = pi.PropertyType.FullName.ToUpper
                                        If tn = "SYSTEM.INT64" Then
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, CLng(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT32" Then
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, CInt(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT16" Then
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, CShort(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.DECIMAL" Then
                                            Dim ni As System.Globalization.NumberFormatInfo
                                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, Convert.ToDecimal(cValor, ni), Nothing)
                                        ElseIf tn = "SYSTEM.DATETIME" Then
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                                            Dim lValor As Boolean
                                            lValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                lValor = True
                                            End If
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, lValor, Nothing)
                                        Else
                                            pi.SetValue(xrhRealRemito.viaje.vehiculo, cValor, Nothing)
                                        End If
                                End Select

                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Production ViajeType properties are set directly from the second
                                ' segment.
                                pi = GetType(rhAFIP.ViajeType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' Values go onto the production trip, which was created above
                                    ' if missing.
                                    pi.SetValue(xrhRealRemito.viaje, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xrhRealRemito.viaje, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xrhRealRemito.viaje, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xrhRealRemito.viaje, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xrhRealRemito.viaje, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xrhRealRemito.viaje, lValor, Nothing)
                                Else
                                    pi.SetValue(xrhRealRemito.viaje, cValor, Nothing)
                                End If
                        End Select

                    Case "emitirremito".ToUpper, "rcemitirremito".ToUpper, "raemitirremito".ToUpper

                        If xraRealEmitirRemito Is Nothing Then
                            ' Created on first use and shared by the three emission names.
                            xraRealEmitirRemito = New raAFIP.EmitirRemitoType
                        End If

                        Select Case cSubPropiedad2

                            ' Production has no conductor sub-branch here. Every second segment,
                            ' CONDUCTOR included, goes to a property of EmitirRemitoType.
                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                pi = GetType(raAFIP.EmitirRemitoType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    ' Values go onto the production emission request, which is
                                    ' created on first use and kept until LIMPIAR.
                                    pi.SetValue(xraRealEmitirRemito, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRealEmitirRemito, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRealEmitirRemito, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRealEmitirRemito, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRealEmitirRemito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRealEmitirRemito, lValor, Nothing)
                                Else
                                    pi.SetValue(xraRealEmitirRemito, cValor, Nothing)
                                End If
                        End Select

                    ' In production only the rc and ra spellings reach this branch. The bare
                    ' ModificarConductor name falls to the top-level RemitoBaseType lookup.
                    Case "rcModificarConductor".ToUpper, "raModificarConductor".ToUpper

                        ' The production modification request is created on first use. The rc and
                        ' ra spellings share it until LIMPIAR clears it.
                        If xraRealmodificarconductor Is Nothing Then
                            xraRealmodificarconductor = New raAFIP.ModificarConductorType
                        End If

                        Select Case cSubPropiedad2
                            ' CONDUCTOR leads to the production drivers, and any other second
                            ' segment is a ModificarConductorType property.
                            Case "conductor".ToUpper
                                If xraRealmodificarconductor.conductor Is Nothing Then
                                    ' The conductor is created on first use and kept across calls.
                                    xraRealmodificarconductor.conductor = New raAFIP.ConductorRequestType
                                End If
                                Select Case cSubPropiedad3

                                    ' The production national-driver holder is separate from the
                                    ' test one, and in production only this path writes to it.
                                    Case "conductornacional".ToUpper
                                        If xraRealConductorNacional Is Nothing Then
                                            xraRealConductorNacional = New raAFIP.ConductorNacionalRequestType
                                        End If

                                        Select Case cSubPropiedad4
                                            ' Only cuitConductor is recognized. Any other fourth
                                            ' segment changes nothing, and the driver is still
                                            ' attached below.
                                            Case "cuitConductor".ToUpper

                                                ' CLng throws on empty text, and the call ends as
                                                ' error 199.
                                                xraRealConductorNacional.cuitConductor = CLng(cValor)
                                        End Select
                                        ' This replaces any foreign driver attached earlier.
                                        xraRealmodificarconductor.conductor.Item = xraRealConductorNacional

                                    Case "conductorextranjero".ToUpper
                                        If xraRealconductorextranjero Is Nothing Then
                                            xraRealconductorextranjero = New raAFIP.ConductorExtranjeroRequestType
                                        End If

                                        ' Three text fields are recognized. Any other fourth
                                        ' segment changes nothing, but the driver is still
                                        ' attached.
                                        Select Case cSubPropiedad4
                                            Case "apellidoConductor".ToUpper
                                                xraRealconductorextranjero.apellidoConductor = cValor

                                            Case "cedulaConductor".ToUpper
                                                xraRealconductorextranjero.cedulaConductor = cValor

                                            Case "nombreConductor".ToUpper
                                                xraRealconductorextranjero.nombreConductor = cValor

                                        End Select
                                        ' This replaces any national driver attached earlier.
                                        xraRealmodificarconductor.conductor.Item = xraRealconductorextranjero
                                    ' Other third segments are resolved as ConductorRequestType
                                    ' properties on the production conductor.
                                    Case Else
                                        If Right(cSubPropiedad3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                            cSubPropiedad3 = cSubPropiedad3.Trim
                                            cSubPropiedad3 = cSubPropiedad3.Substring(0, cSubPropiedad3.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        pi = GetType(raAFIP.ConductorRequestType).GetProperty(cSubPropiedad3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                        tn = pi.PropertyType.FullName.ToUpper
                                        If tn = "SYSTEM.INT64" Then
                                            pi.SetValue(xraRealmodificarconductor.conductor, CLng(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT32" Then
                                            pi.SetValue(xraRealmodificarconductor.conductor, CInt(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.INT16" Then
                                            pi.SetValue(xraRealmodificarconductor.conductor, CShort(cValor), Nothing)
                                        ElseIf tn = "SYSTEM.DECIMAL" Then
                                            Dim ni As System.Globalization.NumberFormatInfo
                                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                            pi.SetValue(xraRealmodificarconductor.conductor, Convert.ToDecimal(cValor, ni), Nothing)
                                        ElseIf tn = "SYSTEM.DATETIME" Then
                                            pi.SetValue(xraRealmodificarconductor.conductor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                                            Dim lValor As Boolean
                                            lValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                lValor = True
                                            End If
                                            pi.SetValue(xraRealmodificarconductor.conductor, lValor, Nothing)
                                        Else
                                            pi.SetValue(xraRealmodificarconductor.conductor, cValor, Nothing)
                                        End If
                                End Select

                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A second segment other than CONDUCTOR is resolved on the
                                ' production ModificarConductorType.
                                pi = GetType(raAFIP.ModificarConductorType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    pi.SetValue(xraRealmodificarconductor, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRealmodificarconductor, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRealmodificarconductor, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRealmodificarconductor, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRealmodificarconductor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRealmodificarconductor, lValor, Nothing)
                                Else
                                    pi.SetValue(xraRealmodificarconductor, cValor, Nothing)
                                End If
                        End Select

                    Case "receptor".ToUpper
                        If xraRealRemito.receptor Is Nothing Then
                            ' The receptor is created on first use on the production remito.
                            xraRealRemito.receptor = New raAFIP.ReceptorComplexType
                        End If

                        ' ITEM leads to the production receptor kinds, and any other second
                        ' segment is a ReceptorComplexType property.
                        Select Case cSubPropiedad2
                            Case "item".ToUpper

                                ' The receptor was created just above if missing, so this check
                                ' always finds it present.
                                If xraRealRemito.receptor Is Nothing Then
                                    xraRealRemito.receptor = New raAFIP.ReceptorComplexType
                                End If

                                ' This Select has no Case Else. A third segment other than the two
                                ' receptor kinds changes nothing, and the call returns True.
                                Select Case cSubPropiedad3
                                    Case "receptornacional".ToUpper
                                        If xraRealreceptornacional Is Nothing Then
                                            xraRealreceptornacional = New raAFIP.ReceptorNacionalComplexType
                                        End If

                                        ' Production recognizes only codDomReceptor and
                                        ' cuitReceptor here. Any other fourth segment changes
                                        ' nothing but still attaches the object.
                                        Select Case cSubPropiedad4
                                            Case "codDomReceptor".ToUpper

                                                ' CInt throws on empty text. Unlike test mode there
                                                ' is no codDomReceptorNO case here, so that name
                                                ' changes nothing.
                                                xraRealreceptornacional.codDomReceptor = CInt(cValor)
                                            Case "cuitReceptor".ToUpper

                                                ' CLng throws on empty or non-numeric text, and the
                                                ' call ends as error 199.
                                                xraRealreceptornacional.cuitReceptor = CLng(cValor)

                                        End Select
                                        ' receptor.Item is a single choice; the last kind written
                                        ' wins.
                                        xraRealRemito.receptor.Item = xraRealreceptornacional

                                    Case "receptorextranjero".ToUpper
                                        If xraRealreceptorextranjero Is Nothing Then
                                            xraRealreceptorextranjero = New raAFIP.ReceptorExtranjeroComplexType
                                        End If

                                        Select Case cSubPropiedad4
                                            ' The customs code is kept as text, unconverted.
                                            Case "codigoAduana".ToUpper

                                                xraRealreceptorextranjero.codigoAduana = cValor
                                            Case "cuitDespachante".ToUpper

                                                ' The broker CUIT goes through CLng, so empty text
                                                ' ends as error 199.
                                                xraRealreceptorextranjero.cuitDespachante = CLng(cValor)
                                            Case "denominacionReceptor".ToUpper

                                                xraRealreceptorextranjero.denominacionReceptor = cValor
                                            Case "domicilioReceptor".ToUpper

                                                xraRealreceptorextranjero.domicilioReceptor = cValor
                                        End Select
                                        ' This replaces a national receptor set earlier.
                                        xraRealRemito.receptor.Item = xraRealreceptorextranjero

                                End Select

                            Case Else
                                If Right(cSubPropiedad2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                                    cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                                    cSubPropiedad2 = cSubPropiedad2.Trim
                                    cSubPropiedad2 = cSubPropiedad2.Substring(0, cSubPropiedad2.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A second segment other than ITEM is resolved on the production
                                ' ReceptorComplexType.
                                pi = GetType(raAFIP.ReceptorComplexType).GetProperty(cSubPropiedad2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                                tn = pi.PropertyType.FullName.ToUpper
                                If tn = "SYSTEM.INT64" Then
                                    pi.SetValue(xraRealRemito.receptor, CLng(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT32" Then
                                    pi.SetValue(xraRealRemito.receptor, CInt(cValor), Nothing)
                                ElseIf tn = "SYSTEM.INT16" Then
                                    pi.SetValue(xraRealRemito.receptor, CShort(cValor), Nothing)
                                ElseIf tn = "SYSTEM.DECIMAL" Then
                                    Dim ni As System.Globalization.NumberFormatInfo
                                    ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                                    pi.SetValue(xraRealRemito.receptor, Convert.ToDecimal(cValor, ni), Nothing)
                                ElseIf tn = "SYSTEM.DATETIME" Then
                                    pi.SetValue(xraRealRemito.receptor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf tn = "SYSTEM.BOOLEAN" Then
                                    Dim lValor As Boolean
                                    lValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        lValor = True
                                    End If
                                    pi.SetValue(xraRealRemito.receptor, lValor, Nothing)
                                Else
                                    pi.SetValue(xraRealRemito.receptor, cValor, Nothing)
                                End If
                        End Select

                    ' Same rule as the test branch: an unmatched first segment becomes a
                    ' RemitoBaseType property.
                    Case Else
                        If Right(cSubPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or
                            cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                            cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            '' si el campo tiene terminacion NO pero SI incluye especificar un valor lo seteo a true 

                            cSubPropiedad = cSubPropiedad.Trim
                            cSubPropiedad = cSubPropiedad.Substring(0, cSubPropiedad.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' Names are resolved on the production RemitoBaseType, and values go onto
                        ' the production remito that LIMPIAR recreates.
                        pi = GetType(raAFIP.RemitoBaseType).GetProperty(cSubPropiedad, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)

                        tn = pi.PropertyType.FullName.ToUpper
                        If tn = "SYSTEM.INT64" Then
                            pi.SetValue(xraRealRemito, CLng(cValor), Nothing)
                        ElseIf tn = "SYSTEM.INT32" Then
                            pi.SetValue(xraRealRemito, CInt(cValor), Nothing)
                        ElseIf tn = "SYSTEM.INT16" Then
                            pi.SetValue(xraRealRemito, CShort(cValor), Nothing)
                        ElseIf tn = "SYSTEM.DECIMAL" Then
                            Dim ni As System.Globalization.NumberFormatInfo
                            ni = New System.Globalization.CultureInfo("en-US", False).NumberFormat()
                            pi.SetValue(xraRealRemito, Convert.ToDecimal(cValor, ni), Nothing)
                        ElseIf tn = "SYSTEM.DATETIME" Then
                            pi.SetValue(xraRealRemito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                        ElseIf tn = "SYSTEM.BOOLEAN" Then
                            Dim lValor As Boolean
                            lValor = False
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                lValor = True
                            End If
                            pi.SetValue(xraRealRemito, lValor, Nothing)
                        Else
                            pi.SetValue(xraRealRemito, cValor, Nothing)
                        End If
                End Select

            Catch ex As Exception
                ' The production branch reports failures with the same code and message layout as
                ' test mode.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cSubPropiedad & cSubPropiedad2 & cSubPropiedad3 & cSubPropiedad4 & nIndice.ToString
                ' As in test mode, this is the only place where False is returned.
                raCargarPropiedad = False
            End Try
        End If

    End Function
End Class
