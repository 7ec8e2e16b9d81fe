Imports System.Xml.Serialization
Imports System.IO
Imports System.Reflection
Imports WSAFIPFEC
Partial Public Class Factura
    ''' <summary>
    ''' Reads one value from the service answer already stored in this object, chosen by method name
    ''' (cMetodo) and dotted path (cTexto), and returns it as text. cpeVersion values 20 and 21, and
    ''' 220, 221 and 240, are handed to other readers; every other version is resolved here. cValor
    ''' is used only as the target file for the PDF segment. nIndice selects an element of a list
    ''' answer, and nSubIndice selects a unit inside a packaging type. Failures inside the lookups
    ''' are reported through iUltimoNumeroError and strUltimoMensajeError, not by an exception.
    ''' </summary>
    Public Function CPELeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        ' For these versions nothing below runs, not even the path splitting; the delegated reader
        ' receives the raw arguments.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            ' For versions 20 and 21 the result of cpe2LeerPropiedad is returned unchanged. None
            ' of the path splitting, method-name translation or 199 error handling below applies
            ' to these calls.
            Return cpe2LeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
        ElseIf cpeVersion = 220 Or cpeVersion = 221 Or cpeVersion = 240 Then
            ' Versions 220, 221 and 240 go to cpe2LeerPropiedadDG with the same five arguments.
            ' cMetodo and cTexto keep the casing and spacing the caller used.
            Return cpe2LeerPropiedadDG(cMetodo, cTexto, cValor, nIndice, nSubIndice)
        Else
            Dim bSigue As Boolean
            ' The segments start as "" so that a short path leaves the later ones empty, both for
            ' the Case tests and for the error message.
            Dim cDato1 As String = ""
            ' cDato2 holds the second segment. The named sections use it as the property to read,
            ' and the list answers use it to choose between ITEMCANTIDAD and a field of element
            ' nIndice.
            Dim cDato2 As String = ""
            ' cDato3 is read in two places only: the Ferroviario TRANSPORTE.RAMAL route and the
            ' packaging TIPOEMBALAJE.UNIDADMEDIDA route. Every other branch ignores it.
            Dim cDato3 As String = ""
            ' cDato4 is never used to look anything up. It appears only in the text built for
            ' strUltimoMensajeError.
            Dim cDato4 As String = ""
            Dim cRetorno As String
            ' Trimming and upper-casing here is what lets every Case label below be written as
            ' "x".ToUpper. The property lookups then use BindingFlags.IgnoreCase to map the
            ' upper-case segment back onto the real member name. A new label must be upper-cased
            ' the same way to match.
            cTexto = cTexto.Trim.ToUpper
            ' Setting cRetorno to "" before any lookup means branches that assign nothing still
            ' return an empty string rather than Nothing. These include the PDF writes and
            ' unmatched segments.
            cRetorno = ""
            ' cTexto and cMetodo must not be Nothing. Trim and ToUpper on Nothing raise here,
            ' outside any Try, so that exception reaches the caller instead of becoming error 199.
            cMetodo = cMetodo.ToUpper
            bSigue = True

            ' The path is cut into at most four dot-separated segments, left to right.
            ' "TRANSPORTE.RAMAL.CODIGO" gives cDato1 = "TRANSPORTE", cDato2 = "RAMAL", cDato3 =
            ' "CODIGO" and cDato4 = "". With "A.B.C.D.E" the fourth segment is "D" and "E" stays
            ' in cTexto, which nothing reads afterwards, so levels beyond the fourth are ignored.
            Dim nPos = cTexto.IndexOf(".")
            ' IndexOf gives -1 when the path has no dot. The whole text then becomes cDato1 and
            ' cTexto is cleared, so the next three steps all see "" and leave their segments
            ' empty.
            If nPos >= 0 Then
                ' The segment is the text before the first dot. For "DESTINO.<name>" the dot is at
                ' index 7, so cDato1 becomes "DESTINO".
                cDato1 = cTexto.Substring(0, nPos)
                ' Only the tail after the dot is kept. Each following step therefore works on what
                ' is left: "DESTINO.<name>" leaves "<name>" for the second step.
                cTexto = cTexto.Substring(nPos + 1)
            Else
                ' A path with no dot, such as "PDF", fills only cDato1. That is the form the PDF
                ' and Case Else branches expect, because they read nothing but the first segment.
                cDato1 = cTexto
                cTexto = ""
            End If

            ' The second cut runs on the remaining tail. A path that starts with a dot, such as
            ' ".X", gives cDato1 = "" and cDato2 = "X". An empty first segment matches none of the
            ' named sections.
            nPos = cTexto.IndexOf(".")
            If nPos >= 0 Then
                ' For "TRANSPORTE.RAMAL.<name>" the tail here is "RAMAL.<name>", so cDato2 becomes
                ' "RAMAL" and "<name>" is left for the third step.
                cDato2 = cTexto.Substring(0, nPos)
                cTexto = cTexto.Substring(nPos + 1)
            Else
                cDato2 = cTexto
                cTexto = ""
            End If

            ' The third cut supplies cDato3. For a two-segment path the tail is already "", so
            ' cDato3 stays "".
            nPos = cTexto.IndexOf(".")
            If nPos >= 0 Then
                cDato3 = cTexto.Substring(0, nPos)
                cTexto = cTexto.Substring(nPos + 1)
            Else
                ' When no dot is left, the whole tail is the third segment. "<name>" in
                ' "TRANSPORTE.RAMAL.<name>" ends up here.
                cDato3 = cTexto
                cTexto = ""
            End If

            ' The fourth cut runs for completeness of the error text only. Its segment reaches the
            ' message but no lookup.
            nPos = cTexto.IndexOf(".")
            If nPos >= 0 Then
                cDato4 = cTexto.Substring(0, nPos)
                cTexto = cTexto.Substring(nPos + 1)
            Else
                cDato4 = cTexto
                cTexto = ""
            End If

            ' Only versions 0 and 1 translate the generic names. Version 0 maps CPEAUTORIZAR and
            ' CPECONSULTAR to the Automotor variants, and version 1 maps them to the Ferroviario
            ' variants. Any other version keeps the generic name, which matches no Case below, so
            ' the call returns "" without setting an error.
            If cpeVersion = 0 And cMetodo.ToUpper = "cpeautorizar".ToUpper Then
                ' With cpeVersion 0, a call named "cpeAutorizar" now carries the name the
                ' Automotor Case lists. It reads xcpeDetalleAutomotorRespuesta in Test mode and
                ' xcpeRealDetalleAutomotorRespuesta otherwise.
                cMetodo = "cpeAutorizarCPEAutomotor".ToUpper
            End If
            ' Both conditions are tested, because And does not short-circuit. cpeVersion cannot be
            ' 0 and 1 at once, so at most one of the two renames of "cpeAutorizar" takes effect.
            If cpeVersion = 1 And cMetodo.ToUpper = "cpeautorizar".ToUpper Then
                ' With cpeVersion 1 the generic authorize name is sent to the Ferroviario Case.
                ' The same path text therefore reads a different answer object than it does under
                ' version 0.
                cMetodo = "cpeAutorizarCPEFerroviario".ToUpper
            End If

            ' The consult names are translated the same way as the authorize names. Both then
            ' reach the same branch, because the detail and authorize answers are read from the
            ' same field.
            If cpeVersion = 0 And cMetodo.ToUpper = "cpeconsultar".ToUpper Then
                ' Version-0 consult calls reach the Automotor Case too. A path read after
                ' "cpeConsultar" gives the same field it would after "cpeAutorizar".
                cMetodo = "cpeconsultarCPEAutomotor".ToUpper
            End If
            If cpeVersion = 1 And cMetodo.ToUpper = "cpeconsultar".ToUpper Then
                ' Version-1 consult calls are renamed to the Ferroviario consult label, which the
                ' Ferroviario Case also lists.
                cMetodo = "cpeConsultarCPEFerroviario".ToUpper
            End If

            ' An unknown method name falls through this Select, which has no Case Else. The result
            ' is "" and the error fields are left untouched, so the return value alone cannot tell
            ' an unknown method from an empty value.
            Select Case cMetodo.ToUpper
                ' The labels are upper-cased at run time and cMetodo was upper-cased above, so the
                ' match is effectively case-insensitive. "automotor", "Automotor" and "AUTOMOTOR"
                ' all reach this branch.
                Case "AUTOMOTOR".ToUpper, "DETALLEAUTOMOTOR".ToUpper, "cpeAutorizarCPEAutomotor".ToUpper, "cpeconsultarCPEAutomotor".ToUpper
                    ' Devoluciones de cpeAutorizarCPEAutomotor
                    If Modo = modoFiscal.Test Then
                        ' Everything that can fail for the Test answer sits inside this Try:
                        ' reflection, a Nothing sub-object or the file write. Each of these
                        ' becomes error 199 instead of an exception for the caller.
                        Try
                            ' cDato1 chooses which part of the detail answer is read. The named
                            ' sections take the property name from cDato2, while PDF and Case Else
                            ' use only cDato1.
                            Select Case cDato1
                                Case "cabecera".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' GetProperty returns Nothing for an unknown name, and the
                                    ' GetValue call then raises, so a misspelled segment ends in
                                    ' the Catch as error 199. The type named here has to be the
                                    ' declared type of the object passed to GetValue, or GetValue
                                    ' raises as well.
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.CabeceraRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    ' If cabecera itself is Nothing, GetValue on an instance
                                    ' property raises, and this also lands in the Catch.
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.cabecera, Nothing)
                                    ' If the property exists but holds Nothing in the answer, this
                                    ' ToString raises and the Catch reports error 199. An absent
                                    ' optional field therefore comes back as an error, not as an
                                    ' empty string. ToString is called without a format provider,
                                    ' so numbers and dates are formatted with the current thread
                                    ' culture.
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' "DESTINATARIO.<name>" reads <name> from the destinatario object.
                                ' Only public instance properties are searched, so a public field
                                ' or a static member with that name is not found and ends as 199.
                                Case "destinatario".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' The property is found through the class
                                    ' DestinatarioRespuesta, with case ignored. If two of its
                                    ' properties differed only in case, GetProperty would raise an
                                    ' ambiguity exception, which is also reported as 199.
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.DestinatarioRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.destinatario, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' "DESTINO.<name>" reads <name> from the destino object of the
                                ' Test answer, using the DestinoRespuesta class.
                                Case "destino".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.DestinoRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.destino, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' The Automotor cargo section is looked up on
                                ' DatosCargaAutomotorRespuesta. The Ferroviario branch uses
                                ' DatosCargaFerroviariaRespuesta for the same segment, so one path
                                ' can resolve against different property sets in the two branches.
                                Case "datoscarga".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.DatosCargaAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.datosCarga, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' "INTERVINIENTES.<name>" reads from the intervinientes object
                                ' through the Automotor-specific IntervinientesAutomotorRespuesta
                                ' class.
                                Case "intervinientes".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.IntervinientesAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.intervinientes, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' The origin section has its own Automotor class,
                                ' OrigenAutomotorRespuesta. A property that exists only in the
                                ' Ferroviario origin is not found here and ends as 199.
                                Case "origen".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.OrigenAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.origen, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' RETIROPRODUCTOR exists only in the Automotor branch. In the
                                ' Ferroviario branch the same first segment falls to Case Else and
                                ' is looked up as a property of the whole detail.
                                Case "retiroproductor".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.RetiroProductorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.retiroProductor, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' The transport section needs its own handling, because one of its
                                ' members is a list rather than a single value.
                                Case "transporte".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' cDato2 is already upper-case, so this test compares against
                                    ' "DOMINIO". Any other second segment, including an empty one,
                                    ' takes the reflection route below.
                                    If cDato2.ToUpper = "dominio".ToUpper Then
                                        ' dominio is an array, so it cannot go through the generic
                                        ' reflection path, because ToString on an array yields its
                                        ' type name instead of its contents. Join uses its default
                                        ' single-space separator, so the items "X1" and "Y2" come
                                        ' back as "X1 Y2".
                                        cRetorno = Join(xcpeDetalleAutomotorRespuesta.transporte.dominio)
                                    Else
                                        ' Transport fields other than dominio are read through
                                        ' TransporteAutomotorRespuesta, the same way the other
                                        ' sections are read.
                                        Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.TransporteAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                        Dim oCampoCPEAutomotorValor As Object
                                        oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta.transporte, Nothing)
                                        cRetorno = oCampoCPEAutomotorValor.ToString
                                    End If
                                Case "PDF".ToUpper
                                    ' The PDF segment writes the answer's pdf bytes to the path in
                                    ' cValor, replacing any existing file, and leaves the return
                                    ' value as "". A Nothing byte array or an unusable path raises
                                    ' and is reported as error 199.
                                    System.IO.File.WriteAllBytes(cValor, xcpeDetalleAutomotorRespuesta.pdf)
                                Case Else
                                    ' Any first segment not listed above is taken as a property of
                                    ' the whole answer. cDato2 to cDato4 are ignored here, so
                                    ' "X.Y" reads the same value as "X".
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPETest.DetalleAutomotorRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    ' If no answer has been stored yet, so the field is Nothing,
                                    ' GetValue on an instance property raises. A read before the
                                    ' matching service call therefore ends as error 199.
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeDetalleAutomotorRespuesta, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                            End Select

                        Catch exProp As Exception
                            ' 199 is the single code used for every failed lookup in this method;
                            ' the concrete cause is only in strUltimoMensajeError.
                            iUltimoNumeroError = 199
                            ' The segments and nIndice are appended with no separators. The path
                            ' "ORIGEN.CODIGO" with nIndice 0 produces "<exception text> error
                            ' propiedadORIGENCODIGO0". Unused segments add nothing because they
                            ' start as "".
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production Try mirrors the Test one. Its failures end in the same
                        ' 199 code and the same message layout, so the error fields do not reveal
                        ' which mode was active.
                        Try
                            ' cDato1 is matched against the same section names as in Test mode. A
                            ' path that works in Test reaches the corresponding production field.
                            Select Case cDato1
                                Case "cabecera".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' Production twin of the cabecera lookup. Only the CPE type
                                    ' and the xcpeReal... field differ from the Test branch.
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.CabeceraRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.cabecera, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production destinatario read: the same segment rule, with
                                ' CPE.DestinatarioRespuesta and the xcpeReal answer.
                                Case "destinatario".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.DestinatarioRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.destinatario, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production destino read, through CPE.DestinoRespuesta.
                                Case "destino".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.DestinoRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.destino, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production cargo section, again typed for Automotor.
                                Case "datoscarga".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.DatosCargaAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.datosCarga, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production intervinientes section, read through the Automotor
                                ' class of the CPE set.
                                Case "intervinientes".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.IntervinientesAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.intervinientes, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production origin section, read through
                                ' CPE.OrigenAutomotorRespuesta.
                                Case "origen".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.OrigenAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.origen, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production pickup section. As in Test mode, it exists only for
                                ' Automotor.
                                Case "retiroproductor".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.RetiroProductorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.retiroProductor, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                                ' Production transport section. DOMINIO is joined as text and any
                                ' other name goes through reflection.
                                Case "transporte".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    If cDato2.ToUpper = "dominio".ToUpper Then
                                        ' This is the same array handling as the Test branch,
                                        ' applied to the production answer. Join separates the
                                        ' items with one space, so two items "X1" and "Y2" become
                                        ' "X1 Y2".
                                        cRetorno = Join(xcpeRealDetalleAutomotorRespuesta.transporte.dominio)
                                    Else
                                        ' Production transport fields other than dominio, looked
                                        ' up on CPE.TransporteAutomotorRespuesta.
                                        Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.TransporteAutomotorRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                        Dim oCampoCPEAutomotorValor As Object
                                        oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta.transporte, Nothing)
                                        cRetorno = oCampoCPEAutomotorValor.ToString
                                    End If
                                Case "PDF".ToUpper
                                    ' Writes the production answer's pdf to cValor, overwriting
                                    ' any existing file. The returned text stays "".
                                    System.IO.File.WriteAllBytes(cValor, xcpeRealDetalleAutomotorRespuesta.pdf)
                                ' In production a first segment not listed above is read straight
                                ' from the whole detail answer, and the remaining segments are
                                ' ignored.
                                Case Else
                                    Dim piCampoCPEAutomotor As PropertyInfo = GetType(CPE.DetalleAutomotorRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEAutomotorValor As Object
                                    ' A Nothing production answer, for example when only Test
                                    ' calls have run, makes this GetValue raise, and the call ends
                                    ' as 199.
                                    oCampoCPEAutomotorValor = piCampoCPEAutomotor.GetValue(xcpeRealDetalleAutomotorRespuesta, Nothing)
                                    cRetorno = oCampoCPEAutomotorValor.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' The Ferroviario detail mirrors the Automotor branch with two differences. It has
                ' no retiroproductor segment, and its transporte holds the nested ramal object
                ' instead of the dominio list.
                Case "ferroviario".ToUpper, "detalleferroviario".ToUpper, "cpeAutorizarCPEFerroviario".ToUpper, "cpeConsultarCPEFerroviario".ToUpper
                    ' Devoluciones de metodo cpeAutorizarCPEFerroviario
                    If Modo = modoFiscal.Test Then
                        ' The Ferroviario Test lookups share one Try. Any failure in the sections
                        ' below sets 199 with the composed message.
                        Try
                            ' The Ferroviario section names are the Automotor ones minus
                            ' RETIROPRODUCTOR. A path valid for both kinds reads the same-named
                            ' object of the Ferroviario answer.
                            Select Case cDato1
                                ' The header is read through the same CabeceraRespuesta class the
                                ' Automotor branch uses. Header paths are therefore
                                ' interchangeable between the two kinds.
                                Case "cabecera".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.CabeceraRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.cabecera, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                Case "destinatario".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.DestinatarioRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.destinatario, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                Case "destino".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.DestinoRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.destino, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                ' The cargo section here uses the Ferroviaria class, so property
                                ' names valid for Automotor cargo may not resolve.
                                Case "datoscarga".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.DatosCargaFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.datosCarga, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                ' Ferroviario intervinientes are looked up on
                                ' IntervinientesFerroviariaRespuesta.
                                Case "intervinientes".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.IntervinientesFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.intervinientes, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                ' Ferroviario origin is looked up on OrigenFerroviariaRespuesta.
                                Case "origen".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.OrigenFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.origen, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                ' The transport section has two routes. RAMAL goes one level
                                ' deeper, and any other name reads transporte directly.
                                Case "transporte".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' ramal is the only third level reached in the Ferroviario
                                    ' detail. "TRANSPORTE.RAMAL.<name>" reads <name> from
                                    ' transporte.ramal through cDato3. Any other second segment is
                                    ' read directly from transporte.
                                    If cDato2.ToUpper = "ramal".ToUpper Then
                                        ' With only two segments, "TRANSPORTE.RAMAL", cDato3 is ""
                                        ' and no property is resolved, so the call ends as 199
                                        ' instead of returning the ramal object itself.
                                        Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.Ramal).GetProperty(cDato3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                        Dim oCampoCPEFerroviarioValor As Object
                                        ' If transporte or ramal is Nothing in the stored answer,
                                        ' reaching ramal or calling GetValue raises, and this is
                                        ' reported as 199.
                                        oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.transporte.ramal, Nothing)
                                        cRetorno = oCampoCPEFerroviarioValor.ToString
                                    Else
                                        ' Second segments other than RAMAL are properties of
                                        ' TransporteFerroviariaRespuesta, read from transporte
                                        ' itself.
                                        Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.TransporteFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                        Dim oCampoCPEFerroviarioValor As Object
                                        oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta.transporte, Nothing)
                                        cRetorno = oCampoCPEFerroviarioValor.ToString
                                    End If
                                ' Writes the Ferroviario Test pdf to the path in cValor, replacing
                                ' any existing file. The returned text stays "".
                                Case "PDF".ToUpper
                                    System.IO.File.WriteAllBytes(cValor, xcpeDetalleFerroviarioRespuesta.pdf)
                                ' Unlisted first segments, RETIROPRODUCTOR among them, are looked
                                ' up on DetalleFerroviariaRespuesta as a property of the whole
                                ' answer.
                                Case Else
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPETest.DetalleFerroviariaRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeDetalleFerroviarioRespuesta, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production Ferroviario lookups share one Try with the same 199
                        ' reporting as Test mode.
                        Try
                            Select Case cDato1
                                ' The production header is read through CPE.CabeceraRespuesta from
                                ' xcpeRealDetalleFerroviarioRespuesta.
                                Case "cabecera".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.CabeceraRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.cabecera, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                Case "destinatario".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.DestinatarioRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.destinatario, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                Case "destino".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.DestinoRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.destino, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                ' The production cargo section uses the Ferroviaria class of the
                                ' CPE set.
                                Case "datoscarga".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.DatosCargaFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.datosCarga, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                Case "intervinientes".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.IntervinientesFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.intervinientes, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                Case "origen".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.OrigenFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.origen, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                                ' Production transport follows the same RAMAL-or-direct split as
                                ' Test mode.
                                Case "transporte".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' Same three-level route for production. Note that cDato3
                                    ' names the field here, not cDato2.
                                    If cDato2.ToUpper = "ramal".ToUpper Then
                                        Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.Ramal).GetProperty(cDato3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                        Dim oCampoCPEFerroviarioValor As Object
                                        oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.transporte.ramal, Nothing)
                                        cRetorno = oCampoCPEFerroviarioValor.ToString
                                    Else
                                        ' Production transport fields other than RAMAL are read
                                        ' from transporte through
                                        ' CPE.TransporteFerroviariaRespuesta.
                                        Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.TransporteFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                        Dim oCampoCPEFerroviarioValor As Object
                                        oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta.transporte, Nothing)
                                        cRetorno = oCampoCPEFerroviarioValor.ToString
                                    End If
                                ' Writes the production Ferroviario pdf to cValor, overwriting any
                                ' file there, and returns "".
                                Case "PDF".ToUpper
                                    System.IO.File.WriteAllBytes(cValor, xcpeRealDetalleFerroviarioRespuesta.pdf)
                                ' Production fallback: cDato1 is read from the whole Ferroviario
                                ' detail, and later segments are ignored.
                                Case Else
                                    Dim piCampoCPEFerroviario As PropertyInfo = GetType(CPE.DetalleFerroviariaRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoCPEFerroviarioValor As Object
                                    oCampoCPEFerroviarioValor = piCampoCPEFerroviario.GetValue(xcpeRealDetalleFerroviarioRespuesta, Nothing)
                                    cRetorno = oCampoCPEFerroviarioValor.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' The list answers follow one pattern: the first segment names the list and the
                ' second is either ITEMCANTIDAD or a field of element nIndice. A first segment
                ' other than the list name has no Case Else here, so it yields "" without an
                ' error.
                Case "cpeconsultarprovincia".ToUpper, "consultarprovincia".ToUpper
                    ' Devoluciones de cpeconsultarprovincias
                    If Modo = modoFiscal.Test Then
                        ' All Test province reads share this Try. A Nothing list, a bad index or
                        ' an unknown field name all end as 199.
                        Try
                            Select Case cDato1
                                Case "provincia".ToUpper
                                    ' cDato2 chooses the count or a field.
                                    ' "PROVINCIA.ITEMCANTIDAD" gives the length, and
                                    ' "PROVINCIA.<name>" with nIndice 1 gives <name> of the second
                                    ' province.
                                    Select Case cDato2
                                        ' ITEMCANTIDAD is checked before reflection, so it returns
                                        ' the list length rather than a property. Valid values for
                                        ' nIndice are then 0 to that length minus 1. If the list
                                        ' is Nothing, Length raises, and this is reported as 199.
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeConsultarProvinciasRespuesta.provincia.Length.ToString
                                        Case Else
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            ' nIndice is zero-based. A value outside 0 to Length -
                                            ' 1 raises IndexOutOfRangeException, which the Catch
                                            ' turns into error 199. Each element is read as a
                                            ' CodigoDescripcion, so only that type's properties
                                            ' can be named.
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarProvinciasRespuesta.provincia(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            ' The message ends with nIndice. An index of 5 on a three-element list
                            ' gives "<exception text> error propiedadPROVINCIA<name>5".
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' Production province reads use the xcpeReal answer and the CPE classes,
                        ' with the same segment rules.
                        Try
                            Select Case cDato1
                                Case "provincia".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' Production count of provinces. For a three-element
                                            ' list, ITEMCANTIDAD returns "3", and the indexes 0, 1
                                            ' and 2 are valid.
                                            cRetorno = xcpeRealConsultarProvinciasRespuesta.provincia.Length.ToString
                                        Case Else
                                            ' Production elements are read as
                                            ' CPE.CodigoDescripcion, looked up by the name in
                                            ' cDato2.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarProvinciasRespuesta.provincia(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' Singular and plural method names reach the same planta answer. Elements are read
                ' as PlantaResponse, so the second segment must name one of its properties.
                Case "cpeconsultarplanta".ToUpper, "consultarplanta".ToUpper, "cpeconsultarplantas".ToUpper, "consultarplantas".ToUpper
                    ' Devoluciones de cpeconsultarplantas
                    If Modo = modoFiscal.Test Then
                        ' The Test planta reads share this Try. Unlike most list branches, its
                        ' Catch also clears cRetorno.
                        Try
                            Select Case cDato1
                                Case "planta".ToUpper
                                    Select Case cDato2
                                        ' "PLANTA.ITEMCANTIDAD" returns the number of plants as
                                        ' text, for example "4" for four elements.
                                        Case "itemcantidad".ToUpper
                                            ' The count for the planta list; an index equal to
                                            ' this count or above it fails with 199.
                                            cRetorno = xcpeConsultarPlantasRespuesta.planta.Length.ToString
                                        Case Else
                                            ' The element is first turned into text, so an index
                                            ' out of range or a Nothing element already raises
                                            ' here, before any property is looked up.
                                            cRetorno = xcpeConsultarPlantasRespuesta.planta(nIndice).ToString
                                            Dim piCampoPlanta As PropertyInfo = GetType(CPETest.PlantaResponse).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoPlantaValor As Object
                                            oCampoPlantaValor = piCampoPlanta.GetValue(xcpeConsultarPlantasRespuesta.planta(nIndice), Nothing)
                                            ' The property value replaces the text stored two
                                            ' lines above. On success, only <name> from element
                                            ' nIndice is returned.
                                            cRetorno = oCampoPlantaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            ' The Catch clears cRetorno here because it may already hold the
                            ' element text. Without this, a failed property lookup after that line
                            ' would return that text instead of "".
                            cRetorno = ""
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' Production planta reads follow the same steps: the element text first,
                        ' then the property, with cRetorno cleared on failure.
                        Try
                            Select Case cDato1
                                Case "planta".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarPlantasRespuesta.planta.Length.ToString
                                        Case Else
                                            ' The production element is also turned into text
                                            ' first, so a bad index fails before the property
                                            ' lookup.
                                            cRetorno = xcpeRealConsultarPlantasRespuesta.planta(nIndice).ToString
                                            Dim piCampoPlanta As PropertyInfo = GetType(CPE.PlantaResponse).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoPlantaValor As Object
                                            oCampoPlantaValor = piCampoPlanta.GetValue(xcpeRealConsultarPlantasRespuesta.planta(nIndice), Nothing)
                                            cRetorno = oCampoPlantaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            ' Clearing cRetorno keeps a production failure from returning the
                            ' partially assigned element text.
                            cRetorno = ""
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' The several spellings of the grain-type method all read the same tiposGrano
                ' answer.
                Case "cpeconsultartipograno".ToUpper, "consultartipograno".ToUpper, "cpeconsultagrano".ToUpper, "consultagrano".ToUpper,
                     "cpeconsultatipograno".ToUpper, "consultatipograno".ToUpper, "consultatipograno".ToUpper, "cpeconsultagrano".ToUpper
                    ' The grain-type answers are xcpeConsultarTiposGranoRespuesta in Test mode and
                    ' xcpeRealConsultarTiposGranoRespuesta otherwise.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' The expected first segment is GRANO, the name of the list field.
                                ' Any other first segment returns "" with no error set.
                                Case "grano".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of grano elements, which bounds nIndice
                                            ' for the lookup below.
                                            cRetorno = xcpeConsultarTiposGranoRespuesta.grano.Length.ToString
                                        Case Else
                                            ' Each grain element is read as a CodigoDescripcion.
                                            ' "GRANO.<name>" with nIndice 0 gives <name> of the
                                            ' first grain type.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarTiposGranoRespuesta.grano(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production grain reads use the same GRANO segment and the CPE
                        ' classes.
                        Try
                            Select Case cDato1
                                Case "grano".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarTiposGranoRespuesta.grano.Length.ToString
                                        Case Else
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarTiposGranoRespuesta.grano(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' The localidad list filled per province. Elements are read as CodigoDescripcion
                ' and indexed by nIndice.
                Case "cpeConsultarLocalidadProvincia".ToUpper, "ConsultarLocalidadProvincia".ToUpper
                    ' Province localities are read from xcpeConsultarLocalidadesPorProvincia in
                    ' Test mode and from its xcpeReal counterpart otherwise.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' LOCALIDAD is the only first segment handled.
                                ' "LOCALIDAD.ITEMCANTIDAD" gives the count, and "LOCALIDAD.<name>"
                                ' reads element nIndice.
                                Case "localidad".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of localidad elements for the Test answer.
                                            cRetorno = xcpeConsultarLocalidadesPorProvincia.localidad.Length.ToString
                                        Case Else
                                            ' Localities are looked up on CodigoDescripcion, the
                                            ' same class used for provinces and grain types.
                                            Dim piCampoLocalidad As PropertyInfo = GetType(CPETest.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoLocalidadValor As Object
                                            oCampoLocalidadValor = piCampoLocalidad.GetValue(xcpeConsultarLocalidadesPorProvincia.localidad(nIndice), Nothing)
                                            cRetorno = oCampoLocalidadValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production locality reads use
                        ' xcpeRealConsultarLocalidadesPorProvincia, with nIndice zero-based.
                        Try
                            Select Case cDato1
                                Case "localidad".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarLocalidadesPorProvincia.localidad.Length.ToString
                                        Case Else
                                            Dim piCampoLocalidad As PropertyInfo = GetType(CPE.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoLocalidadValor As Object
                                            oCampoLocalidadValor = piCampoLocalidad.GetValue(xcpeRealConsultarLocalidadesPorProvincia.localidad(nIndice), Nothing)
                                            cRetorno = oCampoLocalidadValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' The localidad list filled per productor. It has the same shape as the
                ' per-province list but is read from its own answer field.
                Case "cpeConsultarLocalidadesPorProductor".ToUpper, "ConsultarLocalidadesPorProductor".ToUpper, "cpeconsultarLocalidadesProductor".ToUpper, "consultarLocalidadesProductor".ToUpper
                    ' The per-productor localities use the same LOCALIDAD paths as the
                    ' per-province list but read a different stored answer. The last consult of
                    ' each kind is kept separately.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                Case "localidad".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of localidad elements in the per-productor
                                            ' answer.
                                            cRetorno = xcpeConsultarLocalidadesProductorRespuesta.localidad.Length.ToString
                                        Case Else
                                            ' Each per-productor locality is a CodigoDescripcion.
                                            ' An index equal to the count raises and is reported
                                            ' as 199.
                                            Dim piCampoLocalidad As PropertyInfo = GetType(CPETest.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoLocalidadValor As Object
                                            oCampoLocalidadValor = piCampoLocalidad.GetValue(xcpeConsultarLocalidadesProductorRespuesta.localidad(nIndice), Nothing)
                                            cRetorno = oCampoLocalidadValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production per-productor reads come from
                        ' xcpeRealConsultarLocalidadesProductorRespuesta.
                        Try
                            Select Case cDato1
                                Case "localidad".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarLocalidadesProductorRespuesta.localidad.Length.ToString
                                        Case Else
                                            Dim piCampoLocalidad As PropertyInfo = GetType(CPE.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoLocalidadValor As Object
                                            oCampoLocalidadValor = piCampoLocalidad.GetValue(xcpeRealConsultarLocalidadesProductorRespuesta.localidad(nIndice), Nothing)
                                            cRetorno = oCampoLocalidadValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If
                ' The Ferroviario summary by operative number. CARTAPORTE reaches the per-entry
                ' list indexed by nIndice, PDF saves the document, and any other first segment is
                ' read from the summary answer itself.
                Case "ConsultaCPEFerroviariaPorNroOperativo".ToUpper, "cpeconsultaCPEFerroviariaPorNroOperativo".ToUpper
                    ' This branch has three routes on cDato1: the entry list, the PDF file and a
                    ' field of the summary itself.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' Singular and plural spellings of the first segment both reach
                                ' the per-entry list. "CARTAPORTES.ITEMCANTIDAD" and
                                ' "CARTAPORTE.ITEMCANTIDAD" give the same count.
                                Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The number of cartaPorte entries in the summary.
                                            ' Each entry is read as
                                            ' ConsultaOperativoCPEFerroviariaRespuesta.
                                            cRetorno = xcpeCartaPorteFerroviarioResumenRespuesta.cartaPorte.Length.ToString
                                        Case Else
                                            ' An entry field is read from element nIndice. With
                                            ' nIndice 0, "CARTAPORTE.<name>" gives <name> of the
                                            ' first entry.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.ConsultaOperativoCPEFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeCartaPorteFerroviarioResumenRespuesta.cartaPorte(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                                ' Saves the summary's pdf bytes to cValor, overwriting any
                                ' existing file; the returned text stays "".
                                Case "PDF".ToUpper
                                    System.IO.File.WriteAllBytes(cValor, xcpeCartaPorteFerroviarioResumenRespuesta.pdf)
                                Case Else
                                    ' A top-level field of the summary answer; only cDato1 is
                                    ' used.
                                    Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CartaPorteFerroviariaResumenRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoProvinciaValor As Object
                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeCartaPorteFerroviarioResumenRespuesta, Nothing)
                                    cRetorno = oCampoProvinciaValor.ToString
                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production summary uses
                        ' xcpeRealCartaPorteFerroviarioResumenRespuesta with the same three
                        ' routes.
                        Try
                            Select Case cDato1
                                Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealCartaPorteFerroviarioResumenRespuesta.cartaPorte.Length.ToString
                                        Case Else
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.ConsultaOperativoCPEFerroviariaRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealCartaPorteFerroviarioResumenRespuesta.cartaPorte(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                                ' Writes the production summary pdf to cValor, replacing any
                                ' existing file. The text result stays "".
                                Case "PDF".ToUpper
                                    System.IO.File.WriteAllBytes(cValor, xcpeRealCartaPorteFerroviarioResumenRespuesta.pdf)
                                ' Any other production first segment is a property of
                                ' CPE.CartaPorteFerroviariaResumenRespuesta.
                                Case Else
                                    Dim piCampoProvincia As PropertyInfo = GetType(CPE.CartaPorteFerroviariaResumenRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoProvinciaValor As Object
                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealCartaPorteFerroviarioResumenRespuesta, Nothing)
                                    cRetorno = oCampoProvinciaValor.ToString
                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If
                ' Pending-resolution answer. Its cartaPorte entries are CPEResumenRespuesta items
                ' indexed by nIndice, and other first segments are read from the answer object.
                Case "cpeconsultarCPEPPendientesDeResolucion".ToUpper, "consultarCPEPPendientesDeResolucion".ToUpper
                    ' Pending-resolution answers have no PDF label. A first segment of PDF is
                    ' looked up as a property name like any other, and no file is written.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' "CARTAPORTE.ITEMCANTIDAD" returns the number of pending entries,
                                ' and "CARTAPORTE.<name>" reads entry nIndice.
                                Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of pending entries, which bounds nIndice.
                                            cRetorno = xcpeConsultarCPEPPendientesDeResolucionRespuesta.cartaPorte.Length.ToString
                                        Case Else
                                            ' Pending entries are read as CPEResumenRespuesta, the
                                            ' same class the por-destino branch uses for its
                                            ' entries.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CPEResumenRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarCPEPPendientesDeResolucionRespuesta.cartaPorte(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                                ' A first segment other than CARTAPORTE is read from the
                                ' pending-resolution answer object, and only cDato1 is used.
                                Case Else
                                    Dim piCampoProvincia As PropertyInfo = GetType(CPETest.ConsultarCPEPPendientesDeResolucionRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoProvinciaValor As Object
                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarCPEPPendientesDeResolucionRespuesta, Nothing)
                                    cRetorno = oCampoProvinciaValor.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production pending-resolution reads use
                        ' xcpeRealConsultarCPEPPendientesDeResolucionRespuesta and the CPE
                        ' classes.
                        Try
                            Select Case cDato1
                                Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarCPEPPendientesDeResolucionRespuesta.cartaPorte.Length.ToString
                                        Case Else
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.CPEResumenRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarCPEPPendientesDeResolucionRespuesta.cartaPorte(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                                Case Else
                                    Dim piCampoProvincia As PropertyInfo = GetType(CPE.ConsultarCPEPPendientesDeResolucionRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoProvinciaValor As Object
                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarCPEPPendientesDeResolucionRespuesta, Nothing)
                                    cRetorno = oCampoProvinciaValor.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' The destination query reads its cartaPorte list from the por-destino answer
                ' field.
                Case "cpeconsultarCPEPPendientesDestino".ToUpper, "consultarCPEPPendientesDestino".ToUpper, "cpeconsultarPorDestino".ToUpper, "consultarPorDestino".ToUpper
                    ' Four method spellings reach the por-destino answer. Its entries are indexed
                    ' by nIndice like the pending-resolution list.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of cartaPorte entries in the por-destino
                                            ' answer.
                                            cRetorno = xcpeConsultarCPEPorDestinoRespuesta.cartaPorte.Length.ToString
                                        Case Else
                                            ' Entries are looked up on CPEResumenRespuesta.
                                            ' "CARTAPORTE.<name>" with nIndice 2 reads <name> of
                                            ' the third entry.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CPEResumenRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarCPEPorDestinoRespuesta.cartaPorte(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                                Case Else
                                    ' Here the property is looked up on the run-time type of the
                                    ' stored answer rather than a named class. If that answer is
                                    ' Nothing, GetType itself raises, and the call ends as 199.
                                    Dim piCampoProvincia As PropertyInfo = xcpeConsultarCPEPorDestinoRespuesta.GetType().GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoProvinciaValor As Object
                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarCPEPorDestinoRespuesta, Nothing)
                                    cRetorno = oCampoProvinciaValor.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production por-destino reads use the xcpeReal answer. Their fallback
                        ' also takes the property from the object's run-time type.
                        Try
                            Select Case cDato1
                                Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarCPEPorDestinoRespuesta.cartaPorte.Length.ToString
                                        Case Else
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.CPEResumenRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarCPEPorDestinoRespuesta.cartaPorte(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                                Case Else
                                    ' A Nothing production answer makes GetType raise before any
                                    ' lookup, and this is reported as 199.
                                    Dim piCampoProvincia As PropertyInfo = xcpeRealConsultarCPEPorDestinoRespuesta.GetType().GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoProvinciaValor As Object
                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarCPEPorDestinoRespuesta, Nothing)
                                    cRetorno = oCampoProvinciaValor.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' All these method names share one answer shape, the CartaPorteRespuesta kept in
                ' xcpeCartaPorteRespuesta or xcpeRealCartaPorteRespuesta. Reading after any of
                ' them therefore reaches the same fields.
                Case "informarcontingencia".ToUpper, "cpeInformarContingencia".ToUpper, "cartaporte".ToUpper, "cerrarcontingencia".ToUpper, "cpecerrarContingencia".ToUpper, "cpecerrarContingenciaFerroviara".ToUpper,
                     "anularCPE".ToUpper, "cpeAnularCPE".ToUpper, "cpeRegresarAOrigen".ToUpper, "cpeRegresarAOrigenAutomotor".ToUpper, "cpeRegresarAOrigenFerroviario".ToUpper, "cartaporte".ToUpper, "cpeCartaCorte".ToUpper
                    ' Any of the listed method names reads the same stored waybill answer. The
                    ' path, not the method, decides which field comes back.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' CARTAPORTE and CABECERA as first segment both read from the
                                ' cabecera object, so "CARTAPORTE.X" and "CABECERA.X" return the
                                ' same value.
                                Case "cartaPorte".ToUpper, "cartaPortes".ToUpper, "cabecera".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    ' The waybill header uses the same CabeceraRespuesta class as
                                    ' the detail answers. Header property names therefore match
                                    ' across these branches.
                                    Dim piCampoCarta As PropertyInfo = GetType(CPETest.CabeceraRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoValorCarta As Object
                                    oCampoValorCarta = piCampoCarta.GetValue(xcpeCartaPorteRespuesta.cabecera, Nothing)
                                    cRetorno = oCampoValorCarta.ToString
                                ' Writes the waybill pdf bytes to the path in cValor, replacing an
                                ' existing file. A Nothing pdf raises and is reported as 199.
                                Case "PDF".ToUpper
                                    System.IO.File.WriteAllBytes(cValor, xcpeCartaPorteRespuesta.pdf)
                                Case Else
                                    ' Other first segments are read from the CartaPorteRespuesta
                                    ' itself, ignoring the later segments.
                                    Dim piCampoCarta As PropertyInfo = GetType(CPETest.CartaPorteRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoValorCarta As Object
                                    oCampoValorCarta = piCampoCarta.GetValue(xcpeCartaPorteRespuesta, Nothing)
                                    cRetorno = oCampoValorCarta.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try

                    Else
                        ' The production waybill reads use xcpeRealCartaPorteRespuesta with the
                        ' same header, PDF and fallback routes.
                        Try
                            Select Case cDato1
                                Case "cartaPorte".ToUpper, "cartaPortes".ToUpper, "cabecera".ToUpper
                                    Dim cNombrePropiedad As String = cDato2
                                    Dim piCampoCarta As PropertyInfo = GetType(CPE.CabeceraRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoValorCarta As Object
                                    oCampoValorCarta = piCampoCarta.GetValue(xcpeRealCartaPorteRespuesta.cabecera, Nothing)
                                    cRetorno = oCampoValorCarta.ToString
                                ' Writes the production waybill pdf to cValor, overwriting any
                                ' file there. A Nothing pdf raises and ends as 199.
                                Case "PDF".ToUpper
                                    System.IO.File.WriteAllBytes(cValor, xcpeRealCartaPorteRespuesta.pdf)
                                Case Else
                                    ' The production fallback reads cDato1 from
                                    ' CPE.CartaPorteRespuesta and ignores the remaining segments.
                                    Dim piCampoCarta As PropertyInfo = GetType(CPE.CartaPorteRespuesta).GetProperty(cDato1, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                    Dim oCampoValorCarta As Object
                                    oCampoValorCarta = piCampoCarta.GetValue(xcpeRealCartaPorteRespuesta, Nothing)
                                    cRetorno = oCampoValorCarta.ToString
                            End Select
                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If

                ' Singular and plural spellings reach the same domicilio list. Elements are read
                ' as DomicilioPUCRespuesta.
                Case "consultarDomiciliosPorCUIT".ToUpper, "cpeconsultarDomiciliosPorCUIT".ToUpper, "consultarDomicilioPorCUIT".ToUpper, "cpeconsultarDomicilioPorCUIT".ToUpper
                    ' Address answers are read from xcpeConsultarDomiciliosPorCUITRespuesta in
                    ' Test mode and from its xcpeReal counterpart otherwise.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' DOMICILIO is the only first segment handled. Other names return
                                ' "" without setting an error.
                                Case "domicilio".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of domicilio elements, which bounds
                                            ' nIndice.
                                            cRetorno = xcpeConsultarDomiciliosPorCUITRespuesta.domicilio.Length.ToString
                                        Case Else
                                            ' Each address is read as DomicilioPUCRespuesta.
                                            ' "DOMICILIO.<name>" with nIndice 0 gives <name> of
                                            ' the first address.
                                            Dim piCampoPlanta As PropertyInfo = GetType(CPETest.DomicilioPUCRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoPlantaValor As Object
                                            oCampoPlantaValor = piCampoPlanta.GetValue(xcpeConsultarDomiciliosPorCUITRespuesta.domicilio(nIndice), Nothing)
                                            cRetorno = oCampoPlantaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production address reads use the CPE DomicilioPUCRespuesta class and
                        ' the xcpeReal answer.
                        Try
                            Select Case cDato1
                                Case "domicilio".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarDomiciliosPorCUITRespuesta.domicilio.Length.ToString
                                        Case Else
                                            Dim piCampoPlanta As PropertyInfo = GetType(CPE.DomicilioPUCRespuesta).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoPlantaValor As Object
                                            oCampoPlantaValor = piCampoPlanta.GetValue(xcpeRealConsultarDomiciliosPorCUITRespuesta.domicilio(nIndice), Nothing)
                                            cRetorno = oCampoPlantaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If
                ' The unit list is read as CodigoDescripcion elements indexed by nIndice.
                Case "ConsultarUnidadesMedida".ToUpper, "cpeConsultarUnidadesMedida".ToUpper
                    ' Unit-of-measure answers are read with the first segment UNIDADMEDIDA. Other
                    ' first segments give "" without an error.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                Case "unidadmedida".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' The count of unidadMedida elements for the Test
                                            ' answer.
                                            cRetorno = xcpeConsultarUnidadesMedidaRespuesta.unidadMedida.Length.ToString
                                        Case Else
                                            ' Each unit is a CodigoDescripcion.
                                            ' "UNIDADMEDIDA.<name>" with nIndice 1 gives <name> of
                                            ' the second unit.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarUnidadesMedidaRespuesta.unidadMedida(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production unit reads use xcpeRealConsultarUnidadesMedidaRespuesta
                        ' and CPE.CodigoDescripcion.
                        Try
                            Select Case cDato1
                                Case "unidadmedida".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            cRetorno = xcpeRealConsultarUnidadesMedidaRespuesta.unidadMedida.Length.ToString
                                        Case Else
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.CodigoDescripcion).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarUnidadesMedidaRespuesta.unidadMedida(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select

                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If
                ' Packaging types are the only answer with a list nested inside each element, and
                ' the only place that reads nSubIndice.
                Case "ConsultarTipoEmbalaje".ToUpper, "cpeConsultarTipoEmbalaje".ToUpper
                    ' The packaging answer has three routes on cDato2: the list count, the unit
                    ' list nested inside one element, and a field of that element.
                    If Modo = modoFiscal.Test Then
                        Try
                            Select Case cDato1
                                ' TIPOEMBALAJE is the only first segment handled. Other names
                                ' return "" and leave the error fields untouched.
                                Case "tipoEmbalaje".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' "TIPOEMBALAJE.ITEMCANTIDAD" gives the number of
                                            ' packaging types, the upper bound for nIndice.
                                            cRetorno = xcpeConsultarTiposEmbalajeRespuesta.tipoEmbalaje.Length.ToString
                                        ' The second segment UNIDADMEDIDA opens the unit list
                                        ' inside element nIndice. The third segment then chooses
                                        ' between that list's count and one of its fields.
                                        Case "unidadmedida".ToUpper
                                            Select Case cDato3
                                                Case "unidadmedida".ToUpper
                                                    ' "TIPOEMBALAJE.UNIDADMEDIDA.UNIDADMEDIDA" returns
                                                    ' how many units element nIndice holds. Repeating
                                                    ' the name asks for the count at this level, not
                                                    ' ITEMCANTIDAD.
                                                    cRetorno = xcpeConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida.Length.ToString
                                                ' Any third segment other than UNIDADMEDIDA is taken
                                                ' as a property of the nested unit.
                                                Case Else
                                                    Dim piCampoProvincia As PropertyInfo = GetType(CPETest.CodigoDescripcion).GetProperty(cDato3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                                    Dim oCampoProvinciaValor As Object
                                                    ' nSubIndice selects the unit inside element
                                                    ' nIndice. With nIndice 2, nSubIndice 0 and the path
                                                    ' "TIPOEMBALAJE.UNIDADMEDIDA.<name>", this reads
                                                    ' <name> from the first unit of the third packaging
                                                    ' type. Either index out of range fails with 199.
                                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida(nSubIndice), Nothing)
                                                    cRetorno = oCampoProvinciaValor.ToString
                                            End Select
                                        Case Else
                                            ' Any other second segment is a direct property of the
                                            ' packaging element, looked up on
                                            ' TipoEmbalajeUnidadMedida.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPETest.TipoEmbalajeUnidadMedida).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            ' A field of packaging element nIndice is read
                                            ' directly. nSubIndice is ignored on this route.
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            ' The message ends with nIndice but not nSubIndice. With nIndice 2 and
                            ' a bad nSubIndice of 7, the text still ends in "2".
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    Else
                        ' The production packaging reads follow the same three routes, on
                        ' xcpeRealConsultarTiposEmbalajeRespuesta.
                        Try
                            Select Case cDato1
                                Case "tipoEmbalaje".ToUpper
                                    Select Case cDato2
                                        Case "itemcantidad".ToUpper
                                            ' Production count of packaging types. An nIndice at
                                            ' or beyond it fails with 199.
                                            cRetorno = xcpeRealConsultarTiposEmbalajeRespuesta.tipoEmbalaje.Length.ToString
                                        ' In production, the second segment UNIDADMEDIDA also
                                        ' opens the unit list nested in element nIndice.
                                        Case "unidadmedida".ToUpper
                                            Select Case cDato3
                                                Case "unidadmedida".ToUpper
                                                    ' Production count of the units inside packaging
                                                    ' element nIndice.
                                                    cRetorno = xcpeRealConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida.Length.ToString
                                                Case Else
                                                    Dim piCampoProvincia As PropertyInfo = GetType(CPE.CodigoDescripcion).GetProperty(cDato3, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                                    Dim oCampoProvinciaValor As Object
                                                    ' Production read of unit nSubIndice inside
                                                    ' packaging element nIndice; both indexes are
                                                    ' zero-based.
                                                    oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida(nSubIndice), Nothing)
                                                    cRetorno = oCampoProvinciaValor.ToString
                                            End Select
                                        Case Else
                                            ' Production fallback: cDato2 is read as a property of
                                            ' CPE.TipoEmbalajeUnidadMedida for element nIndice.
                                            Dim piCampoProvincia As PropertyInfo = GetType(CPE.TipoEmbalajeUnidadMedida).GetProperty(cDato2, BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                                            Dim oCampoProvinciaValor As Object
                                            oCampoProvinciaValor = piCampoProvincia.GetValue(xcpeRealConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice), Nothing)
                                            cRetorno = oCampoProvinciaValor.ToString
                                    End Select
                            End Select

                        Catch exProp As Exception
                            iUltimoNumeroError = 199
                            ' Production packaging failures use the same 199 code and message
                            ' layout as Test mode.
                            strUltimoMensajeError = exProp.Message & " error propiedad" & cDato1 & cDato2 & cDato3 & cDato4 & nIndice.ToString
                            bSigue = False
                        End Try
                    End If


            End Select

            ' cRetorno is still "" in three cases: the path matched no Case, the PDF was written,
            ' or the lookup failed before any assignment. When a failure leaves it "", only
            ' iUltimoNumeroError and strUltimoMensajeError show that something went wrong.
            Return cRetorno
        End If

    End Function

End Class
