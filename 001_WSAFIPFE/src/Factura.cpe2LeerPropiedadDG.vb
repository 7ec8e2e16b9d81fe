Imports libUsual
Imports WSAFIPFE.DBConsultas
Imports WSAFIPFE.Utiles
Imports WSAFIPFE.LibUsoComun 
Imports WSAFIPFE.Constantes
Imports WSAFIPFE.WSAFIPFECAELib
Imports WSAFIPFE.WSAFEXLib
Imports WSAFIPFE.XMLUtiles
Imports WSAFIPFE.util
Imports WSAFIPFE.parseUtil
Imports QRCoder
Imports System.Xml.Serialization
Imports System.Web
Imports System.IO


Partial Public Class Factura


    ''' <summary>
    ''' Returns one value, as text, from the last stored answer of the waybill service. cMetodo
    ''' chooses which stored answer is read, cTexto is a dotted path into it, cValor is the target
    ''' file when the path is "PDF", and nIndice chooses the item when the answer holds a list.
    ''' Method and path match without regard to case. On any failure the result is "",
    ''' iUltimoNumeroError becomes 199 and strUltimoMensajeError gets the exception text. A method
    ''' name that matches no case also gives "", but without touching the error fields, so an empty
    ''' result alone does not tell the two apart. The caller must look at the error number.
    ''' </summary>
    Friend Function cpe2LeerPropiedadDG(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String

        ' lder is set to False by every handler in this function and is not part of the returned
        ' value; the caller learns of a failure only through iUltimoNumeroError and
        ' strUltimoMensajeError.
        Dim lder As Boolean
        ' Each segment starts as "" and is glued into every error message, so a failing read shows
        ' in strUltimoMensajeError exactly which segments were parsed, with empty ones leaving no
        ' trace.
        Dim par0 As String = ""
        Dim par1 As String = ""
        Dim par2 As String = ""
        Dim par3 As String = ""
        ' sDevolver carries the value that each exit returns. Most branches assign it only as
        ' their last step after a lookup has succeeded, so an exception in those branches leaves
        ' it at "".
        Dim sDevolver As String
        Dim iPunto As Integer

        ' The path is trimmed and upper-cased so it compares equal to the labels below, which are
        ' all passed through ToUpper. The later property lookups use IgnoreCase, so an upper-case
        ' segment such as NROCTG still finds a mixed-case property.
        cTexto = cTexto.Trim.ToUpper
        ' Setting the function name to "" matters little because every exit uses an explicit
        ' Return sDevolver. The result therefore always comes from sDevolver.
        cpe2LeerPropiedadDG = ""
        ' cMetodo is upper-cased but not trimmed, so " cpeconsultarprovincia" with a leading space
        ' matches no label and returns "" with no error. If cMetodo or cTexto is Nothing, Trim or
        ' ToUpper throws here, outside every Try, so the exception reaches the caller instead of
        ' becoming error 199.
        cMetodo = cMetodo.ToUpper
        sDevolver = ""
        ' Nothing in this function clears iUltimoNumeroError or strUltimoMensajeError, so after a
        ' successful read they still hold whatever an earlier failing call left in them.
        lder = True

        ' The path is split into at most four segments, each step taking the text up to the next
        ' dot. Example: "transporte.ramal.codigo" gives par0 TRANSPORTE, par1 RAMAL, par2 CODIGO
        ' and par3 "". A segment with no text left stays "". Anything after a fourth dot remains
        ' in cTexto and is never read: "a.b.c.d.e" ends with par3 = "D" and "E" dropped.
        iPunto = cTexto.IndexOf(".")

        ' IndexOf returns -1 when no dot is left, and the Else branch then takes the whole
        ' remainder. For "destino.codigoProvincia" the upper-cased text has its dot at index 7, so
        ' par0 becomes DESTINO and cTexto keeps CODIGOPROVINCIA.
        If iPunto >= 0 Then
            par0 = cTexto.Substring(0, iPunto)
            cTexto = cTexto.Substring(iPunto + 1)
        Else
            par0 = cTexto
            cTexto = ""
        End If

        ' This step works on what the first step left. A path with two dots in a row, such as
        ' "origen..x", gives par1 "", and the later lookup of an empty property name finds nothing
        ' and ends in error 199. A trailing dot, as in "origen.", does the same.
        iPunto = cTexto.IndexOf(".")

        If iPunto >= 0 Then
            par1 = cTexto.Substring(0, iPunto)
            cTexto = cTexto.Substring(iPunto + 1)
        Else
            par1 = cTexto
            cTexto = ""
        End If

        ' Of the four segments, par2 is read as a property name only in the rail transporte.ramal
        ' branch. Everywhere else its only effect is on the error message.
        iPunto = cTexto.IndexOf(".")

        If iPunto >= 0 Then
            par2 = cTexto.Substring(0, iPunto)
            cTexto = cTexto.Substring(iPunto + 1)
        Else
            par2 = cTexto
            cTexto = ""
        End If

        ' par3 takes part only in the error messages built in the handlers below. Its value never
        ' chooses a branch or a property.
        iPunto = cTexto.IndexOf(".")

        If iPunto >= 0 Then
            par3 = cTexto.Substring(0, iPunto)
            cTexto = cTexto.Substring(iPunto + 1)
        Else
            par3 = cTexto
            cTexto = ""
        End If

        ' Version 220 turns the generic name CPEAUTORIZAR into the truck name and version 221
        ' turns it into the rail name. This happens before the Select, so one generic call reaches
        ' the right answer type. With any other cpeVersion the generic name stays as it is and is
        ' listed under the truck case below, so it reads the truck answer.
        If cpeVersion = 220 And cMetodo.ToUpper = "cpeautorizar".ToUpper then
            ' Both tests are joined with And rather than AndAlso, so both sides are always
            ' evaluated. Neither side can throw at this point because cMetodo has already been
            ' upper-cased successfully above.
            cMetodo = "cpeAutorizarcpeautomotor".ToUpper
        End If     

        ' The two version tests are separate Ifs, but cpeVersion cannot be both 220 and 221. At
        ' most one rewrite applies, and a rewritten name no longer equals CPEAUTORIZAR, so the
        ' consult tests below leave it alone.
        If cpeVersion = 221 And cMetodo.ToUpper="cpeautorizar".ToUpper then
            cMetodo = "cpeAutorizarcpeFerroviario".ToUpper
        End If      


        ' Same mapping for the generic consult name: 220 reads the truck answer and 221 the rail
        ' answer. Any other version leaves CPECONSULTAR in the truck case.
        If cpeVersion = 220 And cMetodo.ToUpper = "cpeconsultar".ToUpper then
            ' The result, CPECONSULTARCPEAUTOMOTOR, is one of the plain truck labels, so with
            ' version 220 a generic consult reads xcpe2DetalleAutomotorDGRespuesta or its
            ' production twin.
            cMetodo = "cpeconsultarcpeautomotor".ToUpper
        End If     

        If cpeVersion = 221 And cMetodo.ToUpper="cpeconsultar".ToUpper then
            ' The result, CPECONSULTARCPEFERROVIARIO, is matched by the rail case further down,
            ' which returns from inside its own branch.
            cMetodo = "cpeConsultarcpeFerroviario".ToUpper
        End If      

        ' Select Case tests the labels in order and runs only the first case whose text equals
        ' cMetodo. Every label goes through ToUpper, so together with the earlier upper-casing of
        ' cMetodo the caller may spell the method in any case. With no Case Else at this level, an
        ' unknown method skips every branch and returns "".
        Select Case cMetodo


            ' The DG names jump to the automotor label and read exactly the same stored truck
            ' answer as the plain names.
            Case "automotorDG".ToUpper,"detalleautomotorDG".ToUpper, "cpeAutorizarcpeautomotorDG".ToUpper,  "cpeconsultarcpeautomotorDG".ToUpper
                    ' The GoTo jumps into the body of the next case at the automotor label, so
                    ' these alias names and the plain names share one copy of the truck reading
                    ' instead of duplicating it.
                    GoTo automotor

            ' This one case serves plain, detail, authorize, consult and consult-by-CTG names. A
            ' change to the truck reading therefore affects all of them.
            Case "automotor".ToUpper, "detalleautomotor".ToUpper, "cpeAutorizarcpeautomotor".ToUpper, "cpeconsultarcpeautomotor".ToUpper,"cpeconsultar".ToUpper,"cpeconsultarporctg".ToUpper, "cpeautorizar".ToUpper
automotor:
                    ' Test mode reads the answer kept in xcpe2DetalleAutomotorDGRespuesta, typed
                    ' against the CPE2TEST proxy. Any other mode reads
                    ' xcpe2RealDetalleautomotorDGRespuesta, typed against CPE2. The two proxies
                    ' define separate types with the same names, so every GetType in one half must
                    ' name the type from that half's proxy. If it names the other proxy's type,
                    ' GetValue throws and the call ends in error 199. Only the answer stored for
                    ' the current Me.Modo is consulted.
                    If Me.Modo = modoFiscal.Test Then

                        ' The Try blocks enclose the whole Select on par0. A failed lookup, a
                        ' Nothing block or a failed file write stops the read at that point, and
                        ' nothing after the failing statement in that branch runs.
                        Try
                            Try

                                ' par0 chooses a block of the answer and par1 a property inside
                                ' it, e.g. "destino.codigoProvincia". par2 and par3 are not used
                                ' on this path except for transporte.ramal on the rail answer.
                                Select Case par0

                                    ' Example: for "cabecera.<field>" par0 is CABECERA and par1
                                    ' names the field. par2 and par3 are ignored, so
                                    ' "cabecera.<field>.x" reads the same value.
                                    Case "cabecera".ToUpper
                                        Select Case par1
                                            Case "codigoOperacion".ToUpper
                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        ' GetProperty returns Nothing when par1 names no public
                                        ' instance property of the block, and GetValue on Nothing
                                        ' then throws. A property that is Nothing in the answer
                                        ' makes valor.ToString throw as well. Both cases end in
                                        ' error 199, not in "", so a field the service left out is
                                        ' reported as a failure.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' If xcpe2DetalleAutomotorDGRespuesta itself is Nothing,
                                        ' reading .cabecera throws NullReferenceException before
                                        ' GetValue runs. A read made before any truck answer is
                                        ' stored therefore fails with 199, just like an unknown
                                        ' field.
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.cabecera, Nothing)
                                        ' The value is returned through its own ToString, so
                                        ' numbers, dates and booleans come out in .NET's default
                                        ' formatting for the current culture, not in the service's
                                        ' XML form.
                                        sDevolver = valor.ToString


                                    Case "destinatario".ToUpper
                                        Select Case par1
                                            Case "codigoOperacion".ToUpper
                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        ' The destinatario block of the stored truck answer is
                                        ' read through CPE2TEST.DestinatarioRespuesta. The rail
                                        ' and emission readings below use this same type, so a
                                        ' field added to it becomes readable in all three.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.DestinatarioRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.destinatario, Nothing)
                                        sDevolver = valor.ToString

                                    Case "destino".ToUpper
                                        Select Case par1

                                            Case "tipoDomicilio".ToUpper

                                            Case "codigoProvincia".ToUpper

                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        ' Both the truck answer and the rail answer read destino
                                        ' through DestinoRespuesta, while the emission answer uses
                                        ' its own destino type. A path valid for one kind of
                                        ' answer is therefore not guaranteed to work for the
                                        ' emission.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.DestinoRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.destino, Nothing)
                                        sDevolver = valor.ToString


                                    Case "datoscarga".ToUpper
                                        Select Case par1

                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        ' The label is compared with the already upper-cased par0,
                                        ' so "datosCarga.<field>" and "DATOSCARGA.<field>" both
                                        ' land here. The field is read from the datosCarga block
                                        ' of the stored truck answer.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.DatosCargaAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.datosCarga, Nothing)
                                        sDevolver = valor.ToString

                                    Case "intervinientes".ToUpper
                                        Select Case par1

                                        End Select

                                        Dim prop As Reflection.PropertyInfo


                                        ' intervinientes is read through
                                        ' IntervinientesAutomotorDGRespuesta. A field whose value
                                        ' is an array or a nested block comes back as that
                                        ' object's ToString text, not as one of its entries.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.IntervinientesAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.intervinientes, Nothing)
                                        sDevolver = valor.ToString


                                    Case "origen".ToUpper
                                        Select Case par1

                                        End Select

                                        Dim prop As Reflection.PropertyInfo


                                        ' The truck origen is read through
                                        ' OrigenAutomotorDGRespuesta, while the emission answer
                                        ' reads its origen through
                                        ' OrigenEmisionDestinoDGRespuesta. The same path can
                                        ' therefore resolve differently in the two readings.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.OrigenAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.origen, Nothing)
                                        sDevolver = valor.ToString

                                    Case "transporte".ToUpper
                                        Select Case par1
                                            Case "dominio".ToUpper
                                                ' dominio is a string array, and ToString on an
                                                ' array gives only its type name. The entries are
                                                ' joined with single spaces instead, so
                                                ' {"AA111AA","BB222BB"} returns "AA111AA BB222BB".
                                                sDevolver = Join(xcpe2DetalleAutomotorDGRespuesta.transporte.dominio, " ")
                                            Case Else
                                                Dim prop As Reflection.PropertyInfo


                                                ' Any transporte field other than dominio is looked
                                                ' up by name on TransporteAutomotorDGRespuesta and
                                                ' read through its own ToString. Only dominio gets
                                                ' the joined form.
                                                prop = GetType(WSAFIPFEC.CPE2TEST.TransporteAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                                Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta.transporte, Nothing)
                                                sDevolver = valor.ToString
                                        End Select

                                    Case "PDF".ToUpper
                                        ' "PDF" writes the answer's raw bytes to the path in
                                        ' cValor, creating or overwriting that file, and returns
                                        ' "". An empty cValor, a folder that cannot be written, or
                                        ' an answer without pdf bytes makes WriteAllBytes throw,
                                        ' which is recorded as error 199.
                                        File.WriteAllBytes(cValor, xcpe2DetalleAutomotorDGRespuesta.pdf)

                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        ' Any other par0 is taken as a property directly on the
                                        ' root answer, e.g. a single top-level field, and par1 is
                                        ' not used. When that property is itself a block, the
                                        ' result is whatever that block's ToString gives, not one
                                        ' of its fields.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.DetalleAutomotorDGRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Example: a path with no dot, such as "<field>", leaves
                                        ' par1 "" and reads that field straight from the root
                                        ' answer. "pdf" never reaches this lookup because par0 PDF
                                        ' is caught by its own case above.
                                        Dim valor As Object = prop.GetValue(xcpe2DetalleAutomotorDGRespuesta, Nothing)
                                        sDevolver = valor.ToString


                                End Select

                            Catch ex As Exception

                                ' The message glues the segments and the index with no separator.
                                ' Example: ORIGEN, CODIGOPROVINCIA, "", "" and index 0 give
                                ' "...error propiedadORIGENCODIGOPROVINCIA0".
                                iUltimoNumeroError = 199
                                ' nIndice is appended to the message even for blocks that take no
                                ' index, so a truck read with the default index shows a trailing
                                ' 0.
                                strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                                lder = False
                            End Try
                        Catch ex As Exception
                            ' Either handler records the same number 199 and the same message, so
                            ' the caller cannot tell which level caught the failure.
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                            lder = False
                        End Try

                    Else

                        ' The production half mirrors the test half block for block. A path that
                        ' works in one mode works in the other only if both halves are kept in
                        ' step.
                        Try
                            Try

                                ' The production half dispatches on par0 exactly like the test
                                ' half. Every GetType names a WSAFIPFEC.CPE2 type and every read
                                ' targets xcpe2RealDetalleautomotorDGRespuesta.
                                Select Case par0

                                    Case "cabecera".ToUpper
                                        Select Case par1
                                            Case "codigoOperacion".ToUpper
                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Only the production answer is read in this mode. If it
                                        ' is Nothing, .cabecera throws and the read ends in 199
                                        ' even when a test-mode answer is stored.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.cabecera, Nothing)
                                        sDevolver = valor.ToString

                                    Case "destinatario".ToUpper
                                        Select Case par1
                                            Case "codigoOperacion".ToUpper
                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.DestinatarioRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads the destinatario block of the production truck
                                        ' answer through CPE2.DestinatarioRespuesta. The CPE2TEST
                                        ' type of the same name would not match this object.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.destinatario, Nothing)
                                        sDevolver = valor.ToString

                                    Case "destino".ToUpper
                                        Select Case par1

                                            Case "tipoDomicilio".ToUpper

                                            Case "codigoProvincia".ToUpper

                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.DestinoRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Same destino reading as in test mode, but against the
                                        ' CPE2 proxy type and the production answer.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.destino, Nothing)
                                        sDevolver = valor.ToString

                                    Case "datoscarga".ToUpper
                                        Select Case par1

                                        End Select

                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2.DatosCargaAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' The datosCarga block of the production truck answer is
                                        ' read through CPE2.DatosCargaAutomotorDGRespuesta. Any
                                        ' field name that the type lacks ends in 199.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.datosCarga, Nothing)
                                        sDevolver = valor.ToString

                                    Case "intervinientes".ToUpper
                                        Select Case par1

                                        End Select

                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.IntervinientesAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads intervinientes from the production answer.
                                        ' Property names match without regard to case, so the
                                        ' exact spelling of par1 does not matter.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.intervinientes, Nothing)
                                        sDevolver = valor.ToString

                                    Case "origen".ToUpper
                                        Select Case par1

                                        End Select

                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2.OrigenAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads the production origen block through
                                        ' CPE2.OrigenAutomotorDGRespuesta.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.origen, Nothing)
                                        sDevolver = valor.ToString

                                    Case "transporte".ToUpper
                                        Select Case par1
                                            Case "dominio".ToUpper
                                                ' Same space-joined plates as in test mode, taken
                                                ' from the production answer's transporte block.
                                                sDevolver = Join(xcpe2RealDetalleautomotorDGRespuesta.transporte.dominio, " ")
                                            Case Else
                                                Dim prop As Reflection.PropertyInfo

                                                prop = GetType(WSAFIPFEC.CPE2.TransporteAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                                ' Reads every other transporte field of the
                                                ' production truck answer by name.
                                                Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta.transporte, Nothing)
                                                sDevolver = valor.ToString
                                        End Select

                                    Case "PDF".ToUpper
                                        ' Writes the pdf bytes of the production truck answer to
                                        ' cValor. The test answer's bytes are never written in
                                        ' this mode.
                                        File.WriteAllBytes(cValor, xcpe2RealDetalleautomotorDGRespuesta.pdf)

                                    Case Else
                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.DetalleAutomotorDGRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Root fields of the production truck answer are read here
                                        ' by par0, and par1 is ignored.
                                        Dim valor As Object = prop.GetValue(xcpe2RealDetalleautomotorDGRespuesta, Nothing)
                                        sDevolver = valor.ToString


                                End Select

                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                ' The message format is the same in every handler of this
                                ' function, so the text alone does not show which method or mode
                                ' failed.
                                strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                                lder = False
                            End Try
                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                            lder = False
                        End Try
                    End If

            ' Every emission name, with or without the cpe prefix and for both consult and
            ' authorize, ends at the same label and so reads the same stored emission answer.
            Case "cpeConsultaEmision".ToUpper, "cpeAutorizarEmision".ToUpper
                ' GoTo emision skips the remaining case tests. The last emission name,
                ' CONSULTAREMISION, needs no jump because the label sits inside its own case body.
                GoTo emision
            ' The names without the cpe prefix take the same jump.
            Case "ConsultaEmision".ToUpper, "AutorizarEmision".ToUpper
                GoTo emision
            ' The spelling with "Consultar" joins the same jump as "Consulta".
            Case "cpeConsultarEmision".ToUpper
                GoTo emision
            Case "ConsultarEmision".ToUpper

emision:

                ' The emission answer has its own destino and origen types
                ' (DestinoEmisionDestinoRespuesta, OrigenEmisionDestinoDGRespuesta). datosCarga,
                ' intervinientes and transporte are read through the truck types. Each GetType
                ' here must stay the declared type of the matching property on
                ' xcpe2DetalleEmisionDestinoDGRespuesta.
                If Me.Modo = modoFiscal.Test Then

                    ' Test mode reads xcpe2DetalleEmisionDestinoDGRespuesta, and each GetType
                    ' below names a CPE2TEST type.
                    Try
                        Try

                            Select Case par0

                                Case "cabecera".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    ' The emission header uses the same CabeceraRespuesta type as
                                    ' the truck and rail readings, so "cabecera.<field>" works
                                    ' alike for all three.
                                    prop = GetType(WSAFIPFEC.CPE2TEST.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' If no emission answer is stored, reading .cabecera throws
                                    ' and the read ends in 199.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.cabecera, Nothing)
                                    sDevolver = valor.ToString


                                Case "destinatario".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2TEST.DestinatarioRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' destinatario of the emission answer is read through the
                                    ' shared DestinatarioRespuesta type.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.destinatario, Nothing)
                                    sDevolver = valor.ToString

                                Case "destino".ToUpper
                                    Select Case par1

                                        Case "tipoDomicilio".ToUpper

                                        Case "codigoProvincia".ToUpper

                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2TEST.DestinoEmisionDestinoRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The emission destino is read through
                                    ' DestinoEmisionDestinoRespuesta. A path that works on the
                                    ' truck destino may name a field this type lacks, which ends
                                    ' in 199.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.destino, Nothing)
                                    sDevolver = valor.ToString


                                Case "datoscarga".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.DatosCargaAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' If the emission answer's datosCarga object is not an
                                    ' instance of this truck type, GetValue throws and the read
                                    ' ends in 199. The type named here must therefore keep
                                    ' matching the emission proxy.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.datosCarga, Nothing)
                                    sDevolver = valor.ToString

                                Case "intervinientes".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.IntervinientesAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The emission intervinientes are read through the truck
                                    ' IntervinientesAutomotorDGRespuesta type.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.intervinientes, Nothing)
                                    sDevolver = valor.ToString


                                Case "origen".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.OrigenEmisionDestinoDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The emission origen is the one block besides destino that
                                    ' uses an emission-specific type.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.origen, Nothing)
                                    sDevolver = valor.ToString

                                Case "transporte".ToUpper
                                    Select Case par1
                                        Case "dominio".ToUpper
                                            ' Plates are joined with single spaces, as in the
                                            ' truck reading. A Nothing transporte throws and ends
                                            ' in 199.
                                            sDevolver = Join(xcpe2DetalleEmisionDestinoDGRespuesta.transporte.dominio, " ")

                                        Case Else
                                            Dim prop As Reflection.PropertyInfo

                                            prop = GetType(WSAFIPFEC.CPE2TEST.TransporteAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                            ' Other transporte fields of the emission answer are
                                            ' looked up on the truck
                                            ' TransporteAutomotorDGRespuesta type.
                                            Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta.transporte, Nothing)
                                            sDevolver = valor.ToString
                                    End Select

                                Case "PDF".ToUpper
                                    ' Writes the emission answer's pdf bytes to cValor and leaves
                                    ' the result as "".
                                    File.WriteAllBytes(cValor, xcpe2DetalleEmisionDestinoDGRespuesta.pdf)

                                Case Else
                                    Dim prop As Reflection.PropertyInfo
                                    ' Any other par0 is read as a root field of
                                    ' DetalleEmisionDestinoDGRespuesta.
                                    prop = GetType(WSAFIPFEC.CPE2TEST.DetalleEmisionDestinoDGRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleEmisionDestinoDGRespuesta, Nothing)
                                    sDevolver = valor.ToString


                            End Select

                        Catch ex As Exception

                            iUltimoNumeroError = 199
                            ' The handler records 199 with the parsed segments and the index, as
                            ' in the truck reading.
                            strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                            lder = False
                        End Try
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    ' The production half of the emission reading. It reads
                    ' xcpe2RealDetalleEmisionDestinoDGRespuesta through CPE2 types and mirrors the
                    ' test half above block for block.
                    Try
                        Try

                            ' The production emission dispatch mirrors the test one, with
                            ' WSAFIPFEC.CPE2 types and xcpe2RealDetalleEmisionDestinoDGRespuesta.
                            Select Case par0

                                Case "cabecera".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the header of the production emission answer. This
                                    ' mode never reads a test answer.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.cabecera, Nothing)
                                    sDevolver = valor.ToString

                                Case "destinatario".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.DestinatarioRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads destinatario from the production emission answer
                                    ' through the CPE2 type.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.destinatario, Nothing)
                                    sDevolver = valor.ToString

                                Case "destino".ToUpper
                                    Select Case par1

                                        Case "tipoDomicilio".ToUpper

                                        Case "codigoProvincia".ToUpper

                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.DestinoEmisionDestinoRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Uses the CPE2 emission destino type, matching the production
                                    ' answer's destino block.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.destino, Nothing)
                                    sDevolver = valor.ToString


                                Case "datoscarga".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2.DatosCargaAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production emission datosCarga through the CPE2
                                    ' truck type.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.datosCarga, Nothing)
                                    sDevolver = valor.ToString

                                Case "intervinientes".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.IntervinientesAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production emission intervinientes through the
                                    ' CPE2 truck type.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.intervinientes, Nothing)
                                    sDevolver = valor.ToString


                                Case "origen".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2.OrigenEmisionDestinoDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production emission origen through the CPE2
                                    ' emission origen type.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.origen, Nothing)
                                    sDevolver = valor.ToString

                                Case "transporte".ToUpper
                                    Select Case par1
                                        Case "dominio".ToUpper
                                            ' Joins the production emission plates with single
                                            ' spaces.
                                            sDevolver = Join(xcpe2RealDetalleEmisionDestinoDGRespuesta.transporte.dominio, " ")
                                        Case Else
                                            Dim prop As Reflection.PropertyInfo

                                            prop = GetType(WSAFIPFEC.CPE2.TransporteAutomotorDGRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                            ' Reads the other production emission transporte
                                            ' fields through the CPE2 truck type.
                                            Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta.transporte, Nothing)
                                            sDevolver = valor.ToString
                                    End Select

                                Case "PDF".ToUpper
                                    ' Saves the production emission pdf to the path in cValor.
                                    File.WriteAllBytes(cValor, xcpe2RealDetalleEmisionDestinoDGRespuesta.pdf)

                                Case Else
                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.DetalleEmisionDestinoDGRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads a root field of the production emission answer by
                                    ' par0.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleEmisionDestinoDGRespuesta, Nothing)
                                    sDevolver = valor.ToString


                            End Select

                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                            lder = False
                        End Try
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If


            ' The rail reading has no DG alias. It is reached by the rail names or by the generic
            ' names under version 221.
            Case "ferroviario".ToUpper, "detalleferroviario".ToUpper, "cpeAutorizarcpeFerroviario".ToUpper,"cpeConsultarcpeFerroviario".ToUpper

                ' Test mode reads xcpe2DetalleFerroviarioRespuesta through CPE2TEST types.
                ' datosCarga, intervinientes, origen and transporte use the rail types, not the
                ' truck ones.
                If Me.Modo = modoFiscal.Test Then
                    ' Test-mode rail reading. Its header, destinatario and destino use the same
                    ' types as the truck reading, so those paths behave the same for rail answers.
                    Try
                        Try

                            Select Case par0

                                Case "cabecera".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2TEST.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' If xcpe2DetalleFerroviarioRespuesta is Nothing, for example
                                    ' when no rail answer has been stored in this mode, .cabecera
                                    ' throws and the read ends in 199.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.cabecera, Nothing)
                                    sDevolver = valor.ToString


                                Case "destinatario".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2TEST.DestinatarioRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the rail destinatario through the shared
                                    ' DestinatarioRespuesta type.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.destinatario, Nothing)
                                    sDevolver = valor.ToString

                                Case "destino".ToUpper
                                    Select Case par1

                                        Case "tipoDomicilio".ToUpper

                                        Case "codigoProvincia".ToUpper

                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2TEST.DestinoRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The rail destino uses the same DestinoRespuesta type as the
                                    ' truck answer.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.destino, Nothing)
                                    sDevolver = valor.ToString

                                Case "datoscarga".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.DatosCargaFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The rail load block is read through
                                    ' DatosCargaFerroviariaRespuesta, so truck-only field names
                                    ' fail here with 199.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.datosCarga, Nothing)
                                    sDevolver = valor.ToString

                                Case "intervinientes".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.IntervinientesFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The rail participants are read through
                                    ' IntervinientesFerroviariaRespuesta.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.intervinientes, Nothing)
                                    sDevolver = valor.ToString


                                Case "origen".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.OrigenFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' The rail origin is read through OrigenFerroviariaRespuesta.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.origen, Nothing)
                                    sDevolver = valor.ToString

                                Case "transporte".ToUpper
                                    Select Case par1
                                        ' The rail ramal is one level deeper, so its field name
                                        ' comes from par2 and the path needs three segments, e.g.
                                        ' "transporte.ramal.codigo". A two-segment
                                        ' "transporte.ramal" leaves par2 empty, finds no property
                                        ' and ends in error 199.
                                        Case "ramal".ToUpper

                                            Dim prop As Reflection.PropertyInfo

                                            ' The property is looked up on the Ramal type and read
                                            ' from transporte.ramal. If the answer carries no
                                            ' ramal, GetValue gets Nothing as target and the call
                                            ' fails with 199.
                                            prop = GetType(WSAFIPFEC.CPE2TEST.Ramal).GetProperty(par2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                            ' Example: "transporte.ramal.<field>" makes par1 RAMAL
                                            ' and par2 the field, which is read from the Ramal
                                            ' object held by transporte.ramal.
                                            Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.transporte.ramal, Nothing)
                                            sDevolver = valor.ToString


                                        Case Else
                                            Dim prop As Reflection.PropertyInfo


                                            prop = GetType(WSAFIPFEC.CPE2TEST.TransporteFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                            ' Every transporte field except ramal is read one
                                            ' level deep through TransporteFerroviariaRespuesta,
                                            ' and par2 is ignored there.
                                            Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta.transporte, Nothing)
                                            sDevolver = valor.ToString
                                    End Select

                                Case "PDF".ToUpper
                                    ' Writes the rail answer's pdf bytes to cValor. The result
                                    ' stays "".
                                    File.WriteAllBytes(cValor, xcpe2DetalleFerroviarioRespuesta.pdf)

                                Case Else
                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2TEST.DetalleFerroviariaRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Any other par0 is read from the rail root type
                                    ' DetalleFerroviariaRespuesta.
                                    Dim valor As Object = prop.GetValue(xcpe2DetalleFerroviarioRespuesta, Nothing)
                                    sDevolver = valor.ToString


                            End Select

                        Catch ex As Exception

                            iUltimoNumeroError = 199
                            ' The handler records the same 199 and message format as the truck
                            ' reading.
                            strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                            lder = False
                        End Try
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    ' The production rail half reads xcpe2RealDetalleFerroviarioRespuesta through
                    ' CPE2 types.
                    Try
                        Try

                            ' The production rail dispatch mirrors the test one, with CPE2 types
                            ' and xcpe2RealDetalleFerroviarioRespuesta.
                            Select Case par0

                                Case "cabecera".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production rail header. A Nothing production
                                    ' answer ends in 199.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.cabecera, Nothing)
                                    sDevolver = valor.ToString

                                Case "destinatario".ToUpper
                                    Select Case par1
                                        Case "codigoOperacion".ToUpper
                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.DestinatarioRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads destinatario of the production rail answer.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.destinatario, Nothing)
                                    sDevolver = valor.ToString

                                Case "destino".ToUpper
                                    Select Case par1

                                        Case "tipoDomicilio".ToUpper

                                        Case "codigoProvincia".ToUpper

                                    End Select

                                    Dim prop As Reflection.PropertyInfo

                                    prop = GetType(WSAFIPFEC.CPE2.DestinoRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production rail destino through
                                    ' CPE2.DestinoRespuesta.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.destino, Nothing)
                                    sDevolver = valor.ToString

                                Case "datoscarga".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2.DatosCargaFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production rail load block through
                                    ' CPE2.DatosCargaFerroviariaRespuesta.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.datosCarga, Nothing)
                                    sDevolver = valor.ToString

                                Case "intervinientes".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2.IntervinientesFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production rail participants.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.intervinientes, Nothing)
                                    sDevolver = valor.ToString


                                Case "origen".ToUpper
                                    Select Case par1

                                    End Select

                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2.OrigenFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads the production rail origin.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.origen, Nothing)
                                    sDevolver = valor.ToString

                                Case "transporte".ToUpper
                                    Select Case par1
                                        Case "ramal".ToUpper
                                            Dim prop As Reflection.PropertyInfo

                                            ' As in test mode, the ramal field name comes from
                                            ' par2 and is looked up on CPE2.Ramal. An empty par2
                                            ' finds no property and ends in 199.
                                            prop = GetType(WSAFIPFEC.CPE2.Ramal).GetProperty(par2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                            ' If the production transporte or its ramal is
                                            ' Nothing, the read throws and is recorded as 199.
                                            Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.transporte.ramal, Nothing)
                                            sDevolver = valor.ToString

                                        Case Else

                                            Dim prop As Reflection.PropertyInfo



                                            prop = GetType(WSAFIPFEC.CPE2.TransporteFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                            ' Reads the other production transporte fields through
                                            ' CPE2.TransporteFerroviariaRespuesta.
                                            Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta.transporte, Nothing)
                                            sDevolver = valor.ToString


                                    End Select

                                Case "PDF".ToUpper
                                    ' Writes the production rail pdf to cValor.
                                    File.WriteAllBytes(cValor, xcpe2RealDetalleFerroviarioRespuesta.pdf)

                                Case Else
                                    Dim prop As Reflection.PropertyInfo


                                    prop = GetType(WSAFIPFEC.CPE2.DetalleFerroviariaRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                    ' Reads a root field of the production rail answer by par0.
                                    Dim valor As Object = prop.GetValue(xcpe2RealDetalleFerroviarioRespuesta, Nothing)
                                    sDevolver = valor.ToString


                            End Select

                        Catch ex As Exception
                            iUltimoNumeroError = 199
                            strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                            lder = False
                        End Try
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

                ' The rail case returns here. The value is the same one the final Return would
                ' give.
                Return sDevolver


            ' List answers use "provincia.itemcantidad" for the count and "provincia.<field>" with
            ' nIndice for one item. nIndice is a zero-based array index. With 3 provinces the
            ' valid indexes are 0 to 2, and nIndice 3 throws IndexOutOfRange, recorded as 199. If
            ' the answer holds no list at all (Nothing), even itemcantidad fails with 199 rather
            ' than returning "0".
            Case "cpeconsultarprovincia".ToUpper, "consultarprovincia".ToUpper

                If Me.Modo = modoFiscal.Test Then
                    Try
                        ' A par0 other than "provincia" matches nothing here and returns "" with
                        ' no error set.
                        Select Case par0
                            ' Only par0 PROVINCIA is handled. Any other par0 leaves sDevolver at
                            ' "" with no error.
                            Case "provincia".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The count returns at once, so a path like
                                        ' "provincia.itemcantidad" never reaches the property
                                        ' lookup.
                                        sDevolver = xcpe2ConsultarProvinciasRespuesta.provincia.Length.ToString
                                        Return sDevolver
                                End Select



                                Dim prop As Reflection.PropertyInfo


                                ' Example: with nIndice 1 and "provincia.<field>", the field is
                                ' read from the second entry of the provincia array. A negative
                                ' nIndice throws just as an index past the end does.
                                prop = GetType(WSAFIPFEC.CPE2TEST.CodigoDescripcion).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2ConsultarProvinciasRespuesta.provincia(nIndice), Nothing)
                                sDevolver = valor.ToString
                        End Select


                    Catch ex As Exception
                        ' This reading has a single Try, so any failure is recorded here as 199
                        ' and the function goes on to the final Return with "".
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    Try


                        Select Case par0
                            Case "provincia".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count returns at once, as in test mode.
                                        ' Example: an answer holding 24 provinces gives "24".
                                        sDevolver = xcpe2RealConsultarProvinciasRespuesta.provincia.Length.ToString
                                        Return sDevolver
                                End Select

                                Dim prop As Reflection.PropertyInfo


                                ' Production items are looked up on CPE2.CodigoDescripcion and
                                ' read from xcpe2RealConsultarProvinciasRespuesta.
                                prop = GetType(WSAFIPFEC.CPE2.CodigoDescripcion).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarProvinciasRespuesta.provincia(nIndice), Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                End If
            ' Singular and plural method names are both accepted and read the same plant answer.
            Case "cpeconsultarplanta".ToUpper, "consultarplanta".ToUpper, "cpeconsultarplantas".ToUpper, "consultarplantas".ToUpper

                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0

                            ' Plant paths use par0 "planta". Any other par0 matches nothing and
                            ' returns "" with no error.
                            Case "planta".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' "planta.itemcantidad" returns the array length at once.
                                        ' If the planta array is Nothing, Length throws and the
                                        ' count ends in 199.
                                        sDevolver = xcpe2ConsultarPlantasDGRespuesta.planta.Length.ToString
                                        Return sDevolver
                                End Select

                                ' Each plant item is read by nIndice from the planta array. An
                                ' index outside 0 to Length-1 throws and is recorded as 199.
                                sDevolver = xcpe2ConsultarPlantasDGRespuesta.planta(nIndice).ToString
                                Dim prop As Reflection.PropertyInfo

                                ' The field named by par1 is looked up on PlantaDGResponse and
                                ' read from the chosen item.
                                prop = GetType(WSAFIPFEC.CPE2TEST.PlantaDGResponse).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2ConsultarPlantasDGRespuesta.planta(nIndice), Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        ' sDevolver is cleared because it may already hold the item's own ToString
                        ' from before the field lookup failed. Without this reset a failed field
                        ' read would return that text instead of "".
                        sDevolver = ""
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                Else

                    Try


                        Select Case par0

                            Case "planta".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production plant count comes from
                                        ' xcpe2RealConsultarPlantasDGRespuesta and returns at
                                        ' once.
                                        sDevolver = xcpe2RealConsultarPlantasDGRespuesta.planta.Length.ToString
                                        Return sDevolver
                                End Select

                                ' Indexing here throws first when nIndice is out of range, before
                                ' any property lookup.
                                sDevolver = xcpe2RealConsultarPlantasDGRespuesta.planta(nIndice).ToString
                                Dim prop As Reflection.PropertyInfo
                                prop = GetType(WSAFIPFEC.CPE2.PlantaDGResponse).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarPlantasDGRespuesta.planta(nIndice), Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        ' The same reset as in test mode keeps a partly filled sDevolver from
                        ' being returned after a failure.
                        sDevolver = ""
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If



            ' Derived-grain lists follow the same count-or-item pattern, with par0
            ' "derivadoGranario".
            Case "cpeconsultarDerivadosGranarios".ToUpper, "consultarDerivadosGranarios".ToUpper

                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0

                            ' The label is upper-cased, so "derivadoGranario.<field>" matches
                            ' whatever its case.
                            Case "derivadoGranario".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The count is taken from
                                        ' xcpe2consultarDerviadosGranarios.derivadoGranario and
                                        ' returns at once.
                                        sDevolver = xcpe2consultarDerviadosGranarios.derivadoGranario.Length.ToString
                                        Return sDevolver
                                End Select


                                ' This assignment already indexes the array, so an nIndice outside
                                ' 0 to Length-1 throws here and the Catch records 199.
                                sDevolver = xcpe2consultarDerviadosGranarios.derivadoGranario(nIndice).ToString
                                Dim prop As Reflection.PropertyInfo

                                ' The field is looked up on CPE2TEST.DerivadoGranario and read
                                ' from the indexed item.
                                prop = GetType(WSAFIPFEC.CPE2TEST.DerivadoGranario).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2consultarDerviadosGranarios.derivadoGranario(nIndice), Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        ' Cleared because sDevolver may already hold the item's ToString from the
                        ' step above.
                        sDevolver = ""
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                Else

                    Try


                        Select Case par0

                            Case "derivadoGranario".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count is read from
                                        ' xcpe2RealconsultarDerviadosGranarios.
                                        sDevolver = xcpe2RealconsultarDerviadosGranarios.derivadoGranario.Length.ToString
                                        Return sDevolver
                                End Select

                                ' The index is checked first, by the indexing on this line, as in
                                ' test mode.
                                sDevolver = xcpe2RealconsultarDerviadosGranarios.derivadoGranario(nIndice).ToString
                                Dim prop As Reflection.PropertyInfo
                                prop = GetType(WSAFIPFEC.CPE2.DerivadoGranario).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealconsultarDerviadosGranarios.derivadoGranario(nIndice), Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        ' Cleared for the same reason as in test mode.
                        sDevolver = ""
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If


            ' Several spellings of the grain-type consult lead here. Some labels appear twice,
            ' which changes nothing because the first match wins.
            Case "cpeconsultartipograno".ToUpper, "consultartipograno".ToUpper, "cpeconsultagrano".ToUpper, "consultagrano".ToUpper, "cpeconsultatipograno".ToUpper, "consultatipograno".ToUpper, "consultatipograno".ToUpper, "cpeconsultagrano".ToUpper

                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0

                            ' Unlike provinces and plants, this itemcantidad does not return at
                            ' once. It leaves through the final Return with the same count.
                            Case "grano".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The count stays in sDevolver and is returned by the
                                        ' final Return. Example: 10 grain types give "10".
                                        sDevolver = xcpe2ConsultarTiposGranoRespuesta.grano.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        ' Grain types are CodigoDescripcion items, like provinces,
                                        ' so "grano.<field>" accepts the same field names as
                                        ' "provincia.<field>".
                                        prop = GetType(WSAFIPFEC.CPE2TEST.CodigoDescripcion).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarTiposGranoRespuesta.grano(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                Else

                    Try


                        Select Case par0

                            Case "grano".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production grain count is read from
                                        ' xcpe2RealConsultarTiposGranoRespuesta.
                                        sDevolver = xcpe2RealConsultarTiposGranoRespuesta.grano.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.CodigoDescripcion).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Items are read by nIndice from the production grain
                                        ' array. An out-of-range index is recorded as 199.
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarTiposGranoRespuesta.grano(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' Localities by province are CodigoDescripcion items. "localidad.itemcantidad" gives
            ' the count and "localidad.<field>" with nIndice gives one item.
            Case "cpeConsultarLocalidadProvincia".ToUpper, "ConsultarLocalidadProvincia".ToUpper


                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            Case "localidad".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' Like the grain count, this count is returned by the
                                        ' final Return, not at once.
                                        sDevolver = xcpe2ConsultarLocalidadesPorProvincia.localidad.Length.ToString
                                    Case Else

                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2TEST.CodigoDescripcion).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads one locality by nIndice. A Nothing localidad array
                                        ' or an out-of-range index ends in 199.
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarLocalidadesPorProvincia.localidad(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try


                Else

                    Try


                        Select Case par0
                            Case "localidad".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production locality count is read from
                                        ' xcpe2RealConsultarLocalidadesPorProvincia.
                                        sDevolver = xcpe2RealConsultarLocalidadesPorProvincia.localidad.Length.ToString
                                    Case Else

                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.CodigoDescripcion).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads one production locality through
                                        ' CPE2.CodigoDescripcion.
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarLocalidadesPorProvincia.localidad(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                End If

            ' Localities by producer use the LocalidadProductor item type, not CodigoDescripcion.
            ' Only fields of that type resolve.
            Case "cpeConsultarLocalidadesPorProductor".ToUpper, "ConsultarLocalidadesPorProductor".ToUpper, "cpeconsultarLocalidadesProductor".ToUpper, "consultarLocalidadesProductor".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            Case "localidad".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' Both the producer and the province locality readings use
                                        ' par0 "localidad", but each reads its own stored answer,
                                        ' chosen by the method name.
                                        sDevolver = xcpe2ConsultarLocalidadesProductorRespuesta.localidad.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2TEST.LocalidadProductor).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Field names here must exist on LocalidadProductor. A
                                        ' CodigoDescripcion field name valid for provinces may not
                                        ' resolve.
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarLocalidadesProductorRespuesta.localidad(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    Try


                        Select Case par0
                            Case "localidad".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production producer-locality count is read from
                                        ' xcpe2RealConsultarLocalidadesProductorRespuesta.
                                        sDevolver = xcpe2RealConsultarLocalidadesProductorRespuesta.localidad.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo

                                        prop = GetType(WSAFIPFEC.CPE2.LocalidadProductor).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads one production producer locality through
                                        ' CPE2.LocalidadProductor.
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarLocalidadesProductorRespuesta.localidad(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' The rail summary by operative number has three kinds of path. "cartaporte.<field>"
            ' with nIndice reads one waybill, "PDF" saves the file, and any other par0 reads a
            ' root field.
            Case "ConsultacpeFerroviariaPorNroOperativo".ToUpper, "cpeconsultacpeFerroviariaPorNroOperativo".ToUpper

                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            ' "cartaporte" and "cartaportes" are interchangeable here and in the
                            ' other waybill lists.
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The count of waybills in the summary is read from the
                                        ' cartaPorte array. If that array is Nothing, the count
                                        ' ends in 199.
                                        sDevolver = xcpe2CartaPorteFerroviarioResumenRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        ' Each summary item is read through
                                        ' ConsultaOperativoCPEFerroviariaRespuesta, by nIndice
                                        ' from 0 to Length-1.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.ConsultaOperativoCPEFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2CartaPorteFerroviarioResumenRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case "PDF".ToUpper
                                ' This summary answer carries its own pdf, which is written to
                                ' cValor. The result stays "".
                                File.WriteAllBytes(cValor, xcpe2CartaPorteFerroviarioResumenRespuesta.pdf)

                            Case Else
                                Dim prop As Reflection.PropertyInfo


                                ' Any other par0 is a root field of
                                ' CartaPorteFerroviariaResumenRespuesta.
                                prop = GetType(WSAFIPFEC.CPE2TEST.CartaPorteFerroviariaResumenRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2CartaPorteFerroviarioResumenRespuesta, Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    Try

                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count comes from
                                        ' xcpe2RealCartaPorteFerroviarioResumenRespuesta.
                                        sDevolver = xcpe2RealCartaPorteFerroviarioResumenRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2.ConsultaOperativoCPEFerroviariaRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads one production summary item by nIndice.
                                        Dim valor As Object = prop.GetValue(xcpe2RealCartaPorteFerroviarioResumenRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case "PDF".ToUpper
                                ' Writes the production summary pdf to cValor.
                                File.WriteAllBytes(cValor, xcpe2RealCartaPorteFerroviarioResumenRespuesta.pdf)

                            Case Else

                                Dim prop As Reflection.PropertyInfo


                                prop = GetType(WSAFIPFEC.CPE2.CartaPorteFerroviariaResumenRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                ' Reads a root field of the production summary by par0.
                                Dim valor As Object = prop.GetValue(xcpe2RealCartaPorteFerroviarioResumenRespuesta, Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' Pending-resolution lists follow the same pattern: items under "cartaporte" and root
            ' fields by par0.
            Case "cpeconsultarcpePPendientesDeResolucion".ToUpper, "consultarcpePPendientesDeResolucion".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper


                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' Counts the waybills pending resolution in the stored
                                        ' test answer.
                                        sDevolver = xcpe2ConsultarcpePPendientesDeResolucionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo



                                        ' Items are read through CPEResumenRespuesta, the same
                                        ' item type used by the destination and activation lists
                                        ' below.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarcpePPendientesDeResolucionRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case Else
                                Dim prop As Reflection.PropertyInfo


                                ' This reading has no PDF branch, so a "PDF" path ends up in this
                                ' root lookup and writes no file to cValor.
                                prop = GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEPPendientesDeResolucionRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2ConsultarcpePPendientesDeResolucionRespuesta, Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    Try

                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count of pending resolutions.
                                        sDevolver = xcpe2RealConsultarcpePPendientesDeResolucionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads one production pending-resolution item by nIndice.
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarcpePPendientesDeResolucionRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case Else

                                Dim prop As Reflection.PropertyInfo


                                ' Root fields of the production answer are looked up on
                                ' CPE2.ConsultarCPEPPendientesDeResolucionRespuesta.
                                prop = GetType(WSAFIPFEC.CPE2.ConsultarCPEPPendientesDeResolucionRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarcpePPendientesDeResolucionRespuesta, Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' Both the pending-at-destination names and the by-destination names read
            ' xcpe2ConsultarcpePorDestinoRespuesta for the count and the items.
            Case "cpeconsultarcpePPendientesDestino".ToUpper, "consultarcpePPendientesDestino".ToUpper, "cpeconsultarPorDestino".ToUpper,  "consultarPorDestino".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' Counts the cartaPorte entries of
                                        ' xcpe2ConsultarcpePorDestinoRespuesta for every name this
                                        ' case accepts.
                                        sDevolver = xcpe2ConsultarcpePorDestinoRespuesta.cartaPorte.Length.ToString
                                    Case Else

                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2TEST.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Each item is read through CPEResumenRespuesta by
                                        ' nIndice.
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarcpePorDestinoRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString

                                End Select

                            Case Else

                                Dim prop As Reflection.PropertyInfo


                                ' Unlike the other root lookups, this one takes the type from the
                                ' stored object at run time, so it finds any public property of
                                ' the actual answer type. If the answer is Nothing, calling
                                ' GetType throws and the read ends in 199.
                                prop = xcpe2ConsultarcpePorDestinoRespuesta.GetType().GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2ConsultarcpePorDestinoRespuesta, Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    Try

                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count for destination lists.
                                        sDevolver = xcpe2RealConsultarcpePorDestinoRespuesta.cartaPorte.Length.ToString
                                    Case Else

                                        Dim prop As Reflection.PropertyInfo


                                        prop = GetType(WSAFIPFEC.CPE2.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        ' Reads one production destination item by nIndice.
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarcpePorDestinoRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString

                                End Select

                            Case Else


                                Dim prop As Reflection.PropertyInfo


                                ' Also uses the run-time type of the stored production answer, so
                                ' a Nothing answer fails with 199 at this call.
                                prop = xcpe2RealConsultarcpePorDestinoRespuesta.GetType().GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarcpePorDestinoRespuesta, Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' Waybills pending activation: items are CPEDGPendienteActivacionRespuesta, read by
            ' nIndice.
            Case "cpeConsultarPendienteActivacion".ToUpper, "ConsultarPendienteActivacion".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper


                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' Counts the waybills pending activation in the stored
                                        ' test answer.
                                        sDevolver = xcpe2ConsultarCPEDGPendienteActivacionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        ' The field lookup uses CPEResumenRespuesta. Each stored
                                        ' item must be of that type, or derive from it, or
                                        ' GetValue throws and the read ends in 199.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarCPEDGPendienteActivacionRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case Else
                                Dim prop As Reflection.PropertyInfo

                                ' Root fields are looked up on
                                ' ConsultarCPEDGPendienteActivacionRespuesta. There is no PDF
                                ' branch, so a "PDF" path lands here.
                                prop = GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEDGPendienteActivacionRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2ConsultarCPEDGPendienteActivacionRespuesta, Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try

                Else

                    Try

                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count of waybills pending activation.
                                        sDevolver = xcpe2RealConsultarCPEDGPendienteActivacionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo
                                        ' The production items are also looked up through
                                        ' CPEResumenRespuesta, under the same type rule as in test
                                        ' mode.
                                        prop = GetType(WSAFIPFEC.CPE2.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarCPEDGPendienteActivacionRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case Else

                                Dim prop As Reflection.PropertyInfo


                                ' Reads a root field of the production pending-activation answer.
                                prop = GetType(WSAFIPFEC.CPE2.ConsultarCPEDGPendienteActivacionRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarCPEDGPendienteActivacionRespuesta, Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' Emissions pending activation: items are CPEEmitidasDestinoDGRespuesta, read by
            ' nIndice.
            Case "cpeConsultarEmisionPendienteActivacion".ToUpper, "ConsultarEmisionPendienteActivacion".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try


                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper


                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' Counts the emissions pending activation in the stored
                                        ' test answer.
                                        sDevolver = xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim prop As Reflection.PropertyInfo


                                        ' As in the other lists, the field is looked up on
                                        ' CPEResumenRespuesta, and an item of another unrelated
                                        ' type makes GetValue throw.
                                        prop = GetType(WSAFIPFEC.CPE2TEST.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case Else


                                Dim prop As Reflection.PropertyInfo

                                ' Root fields are read from
                                ' ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.
                                prop = GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta, Nothing)
                                sDevolver = valor.ToString


                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                Else

                    Try

                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The production count of emissions pending activation.
                                        sDevolver = xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.cartaPorte.Length.ToString
                                    Case Else

                                        Dim prop As Reflection.PropertyInfo


                                        ' Reads one production emission item by nIndice through
                                        ' CPE2.CPEResumenRespuesta.
                                        prop = GetType(WSAFIPFEC.CPE2.CPEResumenRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                        Dim valor As Object = prop.GetValue(xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.cartaPorte(nIndice), Nothing)
                                        sDevolver = valor.ToString
                                End Select

                            Case Else
                                Dim prop As Reflection.PropertyInfo


                                ' Reads a root field of the production emission-pending answer.
                                prop = GetType(WSAFIPFEC.CPE2.ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta, Nothing)
                                sDevolver = valor.ToString
                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' All these operations answer with the same CartaPorteRespuesta shape, so one reading
            ' serves contingency, closing, cancelling, return to origin and cut.
            Case "informarcontingencia".ToUpper, "cpeInformarContingencia".ToUpper, "cartaporte".ToUpper, "cerrarcontingencia".ToUpper, "cpecerrarContingencia".ToUpper, "cpecerrarContingenciaFerroviara".ToUpper, "anularcpe".ToUpper, "cpeAnularcpe".ToUpper, "cpeRegresarAOrigen".ToUpper, "cpeRegresarAOrigenautomotorDG".ToUpper, "cpeRegresarAOrigenFerroviario".ToUpper, "cartaporte".ToUpper, "cpeCartaCorte".ToUpper

                If Me.Modo = modoFiscal.Test Then
                    Try

                        Select Case par0
                            ' "cabecera", "cartaporte" and "cartaportes" all read header fields by
                            ' par1, so "cabecera.nroCTG" and "cartaporte.nroCTG" give the same
                            ' value.
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper, "cabecera".ToUpper
                                Select Case par1
                                    Case "cabecera".ToUpper
                                End Select

                                Dim prop As Reflection.PropertyInfo


                                ' The field is read from the cabecera block of the stored
                                ' operation answer, whichever of the listed operations filled it
                                ' last.
                                prop = GetType(WSAFIPFEC.CPE2TEST.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                ' If xcpe2CartaPorteRespuesta is Nothing, reading .cabecera throws
                                ' and the read ends in 199.
                                Dim valor As Object = prop.GetValue(xcpe2CartaPorteRespuesta.cabecera, Nothing)
                                sDevolver = valor.ToString


                            ' The saved file is the pdf of the last operation answer in the
                            ' current mode. It is not tied to a particular waybill number.
                            Case "PDF".ToUpper
                                File.WriteAllBytes(cValor, xcpe2CartaPorteRespuesta.pdf)

                            Case Else


                                Dim prop As Reflection.PropertyInfo


                                ' Other par0 values are root fields of CartaPorteRespuesta. A
                                ' block read this way returns its ToString text, not a field.
                                prop = GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2CartaPorteRespuesta, Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                Else

                    Try

                        Select Case par0
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper, "cabecera".ToUpper
                                Select Case par1
                                    Case "cabecera".ToUpper
                                End Select

                                Dim prop As Reflection.PropertyInfo


                                prop = GetType(WSAFIPFEC.CPE2.CabeceraRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                ' Reads the production operation header through
                                ' CPE2.CabeceraRespuesta.
                                Dim valor As Object = prop.GetValue(xcpe2RealCartaPorteRespuesta.cabecera, Nothing)
                                sDevolver = valor.ToString

                            Case "PDF".ToUpper
                                ' Writes the pdf of the last production operation answer to
                                ' cValor.
                                File.WriteAllBytes(cValor, xcpe2RealCartaPorteRespuesta.pdf)

                            Case Else

                                Dim prop As Reflection.PropertyInfo

                                ' Reads a root field of the production operation answer by par0.
                                prop = GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta).GetProperty(par0, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpe2RealCartaPorteRespuesta, Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

            ' Address lists accept singular and plural names. "domicilio.itemcantidad" gives the
            ' count and "domicilio.<field>" with nIndice gives one address.
            Case "consultarDomiciliosPorCUIT".ToUpper, "cpeconsultarDomiciliosPorCUIT".ToUpper, "consultarDomicilioPorCUIT".ToUpper, "cpeconsultarDomicilioPorCUIT".ToUpper
                If Me.Modo = modoFiscal.Test Then
                    Try
                        Select Case par0
                            ' Only par0 "domicilio" is handled. Other values return "" with no
                            ' error.
                            Case "domicilio".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        ' The test half reads
                                        ' xcpeConsultarDomiciliosPorCUITRespuesta and the
                                        ' production half reads
                                        ' xcpe2RealConsultarDomiciliosPorCUITRespuesta. Each must
                                        ' be filled by the matching consult before reading.
                                        sDevolver = xcpeConsultarDomiciliosPorCUITRespuesta.domicilio.Length.ToString
                                        Return sDevolver
                                End Select

                                Dim prop As Reflection.PropertyInfo

                                ' Reads one address field, by nIndice, through
                                ' CPE2TEST.DomicilioPUCRespuesta.
                                prop = GetType(WSAFIPFEC.CPE2TEST.DomicilioPUCRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                Dim valor As Object = prop.GetValue(xcpeConsultarDomiciliosPorCUITRespuesta.domicilio(nIndice), Nothing)
                                sDevolver = valor.ToString


                        End Select


                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                Else

                    Try


                        Select Case par0
                            Case "domicilio".ToUpper

                                Select Case par1
                                    Case "itemcantidad".ToUpper
                                        sDevolver = xcpe2RealConsultarDomiciliosPorCUITRespuesta.domicilio.Length.ToString
                                        ' The production address count returns at once, like the
                                        ' test one.
                                        Return sDevolver
                                End Select

                                Dim prop As Reflection.PropertyInfo

                                prop = GetType(WSAFIPFEC.CPE2.DomicilioPUCRespuesta).GetProperty(par1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance)
                                ' Reads one production address by nIndice. An out-of-range index
                                ' or a Nothing array ends in 199.
                                Dim valor As Object = prop.GetValue(xcpe2RealConsultarDomiciliosPorCUITRespuesta.domicilio(nIndice), Nothing)
                                sDevolver = valor.ToString

                        End Select

                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & par0 & par1 & par2 & par3 & nIndice.ToString
                        lder = False
                    End Try
                End If

        End Select


        ' Reached by every case that does not return early. The result is "" unless a branch
        ' assigned a value, e.g. after a PDF write, an unmatched par0 or an unknown method.
        Return sDevolver

    End Function


End Class
