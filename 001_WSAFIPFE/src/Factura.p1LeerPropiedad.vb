' Reads one value at a time, as text, out of web service replies already stored on the instance,
' addressed by a dotted path such as "persona.domicilio.itemcantidad". Each reader trims and
' uppercases the path and splits it on dots into up to four segments. It then branches on the
' uppercased method name and the leading segments. A segment "ITEMCANTIDAD" returns an array's
' length, and any other segment is read through case-insensitive reflection on the reply type,
' with nIndice and nSubIndice picking array elements. Exceptions raised while reading are caught,
' set error 199 with a message in iUltimoNumeroError and strUltimoMensajeError, and the reader
' returns an empty string.
Imports System.Web
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates

Imports System.Web.Services
Imports System.Web.Services.Protocols


Imports WSAFIPFE.wsWSFEv1
Imports WSAFIPFE.wsWSFEv1Test
Imports WSAFIPFE.ccFacturaElectronica


Imports WSAFIPFEC.facturaPDF
Imports WSAFIPFEC.facturaPDFTest
Imports QRCoder

Partial Public Class Factura


    ''' <summary>
    ''' Reads a value from the reply held in respuestaarba, and only for method "rtPresentar"; every
    ''' remito read goes through the first element of validacionesRemitos, with nIndice picking the
    ''' remito or the error.
    ''' </summary>
    Public Overloads Function rtLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim bOK As Boolean = True
        Dim cPropiedad As String = ""
        Dim cString As String
        Dim cPropiedad1 As String = ""
        Dim cPropiedad2 As String = ""
        Dim cPropiedad3 As String = ""

        ' Uppercasing the path and the method name is what lets the UCase("...") literals below
        ' match input in any letter case; a Nothing cTexto or cMetodo throws here, before any Try.
        cTexto = UCase(cTexto.Trim)
        cString = ""
        cMetodo = cMetodo.ToUpper()
        bOK = True

        Dim nPos As Integer
        ' Worked split: "validacionesremitos.errores.itemcantidad" gives cPropiedad
        ' "VALIDACIONESREMITOS", cPropiedad1 "ERRORES", cPropiedad2 "ITEMCANTIDAD" and cPropiedad3
        ' "". Each step takes the text before the next dot and keeps the rest.
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad1 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad1 = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad2 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If
        ' The fourth segment is taken the same way; anything after a fourth dot stays in cTexto
        ' and is never read, so "A.B.C.D.E" loses "E".
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad3 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If


        ' A method name other than RTPRESENTAR matches no case, so the empty cString is returned.
        Select Case cMetodo

            Case UCase("rtPresentar")
                Try
                    Select Case cPropiedad
                        Case UCase("validacionesremitos")
                            ' "validacionesremitos.itemcantidad" returns the number of
                            ' validacionesRemitos entries; the early Exit Function keeps the
                            ' reflection path below from running.
                            If cPropiedad1 = UCase("itemcantidad") Then
                                rtLeerPropiedad = Me.respuestaarba.validacionesRemitos.Length.ToString()
                                Exit Function
                            Else
                                Dim propInfo As Reflection.PropertyInfo
                                Dim Valor As Object
                                If cPropiedad1 = UCase("errores") Then
                                    If cPropiedad2 = UCase("itemcantidad") Then
                                        ' Returns the count of error entries for remito nIndice;
                                        ' the Integer length becomes the String result through
                                        ' implicit conversion.
                                        rtLeerPropiedad = Me.respuestaarba.validacionesRemitos(0).remito(nIndice).errores(0).error.Length()
                                        Exit Function
                                    Else
                                        ' A name with no matching public instance property makes
                                        ' GetProperty return Nothing, so GetValue throws and the
                                        ' Catch records error 199.
                                        propInfo = GetType(TBCOMPROBANTEValidacionesRemitosRemitoErroresError).GetProperty(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                        Valor = propInfo.GetValue(Me.respuestaarba.validacionesRemitos(0).remito(0).errores(0).error(nIndice), Nothing)
                                        cString = Valor.ToString
                                    End If
                                Else
                                    ' Any other second segment is read as a property of remito
                                    ' nIndice, for example "validacionesremitos.X" with nIndice 2
                                    ' reads X of the third remito.
                                    propInfo = GetType(TBCOMPROBANTEValidacionesRemitosRemito).GetProperty(cPropiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                    Valor = propInfo.GetValue(Me.respuestaarba.validacionesRemitos(0).remito(nIndice), Nothing)
                                    cString = Valor.ToString
                                End If
                            End If
                        Case Else
                            Dim propInfo As System.Reflection.PropertyInfo
                            Dim Valor As Object

                            ' A single-segment path reads a top-level property of the
                            ' TBCOMPROBANTE reply; a property holding Nothing makes Valor.ToString
                            ' throw, and the Catch handles it.
                            propInfo = GetType(TBCOMPROBANTE).GetProperty(cPropiedad, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                            Valor = propInfo.GetValue(Me.respuestaarba, Nothing)
                            cString = Valor.ToString
                    End Select
                Catch ex As Exception
                    ' The message joins the segments and the index with no separators. For
                    ' example, "persona.domicilio.X" at index 0 ends in "PERSONADOMICILIOX0".
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad1 & cPropiedad2 & cPropiedad3 & nIndice.ToString
                    bOK = False
                End Try
            Case Else

        End Select
        ' Also reached after a caught error, since cString is only set once a read succeeds; the
        ' caller tells failure apart by checking iUltimoNumeroError.
        Return cString

    End Function


    ''' <summary>
    ''' Registry lookup reader. p1Version values 52, 5, 55, 4 and 13 are handed to their own readers.
    ''' Any other value reads the persona reply through the code below, and only the methods
    ''' getPersona and p1getPersona are answered.
    ''' </summary>
    Public Overloads Function p1LeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String

        ' Any p1Version not listed here continues into the parsing below; the listed versions
        ' return whatever their own reader returns.
        Select Case p1Version
            Case 52
                Return p52LeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
            Case 5, 55
                Return p5LeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
            Case 4
                Return p4LeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
            Case 13
                Return p13LeerPropiedad(cMetodo, cTexto, cValor, nIndice, nSubIndice)
        End Select
        Dim bOK As Boolean = True
        Dim cPropiedad As String = ""
        Dim cString As String
        Dim cPropiedad1 As String = ""
        Dim cPropiedad2 As String = ""
        Dim cPropiedad3 As String = ""

        ' The path is split the same way as in rtLeerPropiedad, so
        ' "persona.domicilio.itemcantidad" gives PERSONA, DOMICILIO, ITEMCANTIDAD.
        cTexto = UCase(cTexto.Trim)
        cString = ""
        cMetodo = cMetodo.ToUpper()
        bOK = True

        Dim nPos As Integer
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad1 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad1 = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad2 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad3 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If


        ' The two method names listed are the only ones answered; any other returns the empty
        ' cString.
        Select Case cMetodo
            Case UCase("getPersona"), UCase("p1getPersona")
                ' Test mode reads xp1RespuestaTest through the afipPadronTest types, and any other
                ' mode reads xp1Respuesta through the afipPadron types; the two branches mirror
                ' each other, so a change to one needs the same change in the other.
                If (Modo = Factura.modoFiscal.Test) Then
                    Try
                        Select Case cPropiedad
                            Case UCase("persona")
                                Select Case cPropiedad1
                                    Case UCase("claveinactivaasociada")
                                        Select Case cPropiedad2
                                            Case UCase("itemcantidad")
                                                Dim nNumeroElementos As Integer
                                                ' When the array is Nothing, .Length throws and the
                                                ' Catch turns it into error 199 with an empty result
                                                ' rather than "0".
                                                nNumeroElementos = xp1RespuestaTest.persona.claveInactivaAsociada.Length
                                                Return nNumeroElementos.ToString()
                                            Case Else
                                                Dim nNumeroElemento As Long
                                                ' "persona.claveinactivaasociada.<anything but
                                                ' itemcantidad>" returns the Value of element
                                                ' nIndice as a Long; an index past the end throws
                                                ' and is caught.
                                                nNumeroElemento = xp1RespuestaTest.persona.claveInactivaAsociada(nIndice).Value
                                                Return nNumeroElemento.ToString
                                        End Select
                                    Case UCase("domicilio")
                                        Select Case cPropiedad2
                                            Case UCase("itemcantidad")
                                                Dim nNumeroElementos As Integer
                                                nNumeroElementos = xp1RespuestaTest.persona.domicilio.Length
                                                Return nNumeroElementos.ToString()
                                            Case Else
                                                Dim propInfo As Reflection.PropertyInfo
                                                Dim Valor As Object
                                                ' "persona.domicilio.X" reads property X of address
                                                ' nIndice, so a caller first asks for
                                                ' "persona.domicilio.itemcantidad" and then loops
                                                ' nIndice from 0 to that count minus one.
                                                propInfo = GetType(WSAFIPFE.afipPadronTest.domicilio).GetProperty(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                                Valor = propInfo.GetValue(Me.xp1RespuestaTest.persona.domicilio(nIndice), Nothing)
                                                Return Valor.ToString

                                        End Select
                                    Case UCase("dependencia")
                                        Dim propInfo As Reflection.PropertyInfo
                                        Dim Valor As Object
                                        ' dependencia is read as a single object, so nIndice is
                                        ' ignored on this path.
                                        propInfo = GetType(WSAFIPFE.afipPadronTest.dependencia).GetProperty(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                        Valor = propInfo.GetValue(Me.xp1RespuestaTest.persona.dependencia, Nothing)
                                        Return Valor.ToString
                                    Case Else
                                        Dim propInfo As Reflection.PropertyInfo
                                        Dim Valor As Object
                                        ' Any other second segment is a direct property of
                                        ' persona, for example "persona.X" reads X whatever the
                                        ' index.
                                        propInfo = GetType(WSAFIPFE.afipPadronTest.persona).GetProperty(cPropiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                        Valor = propInfo.GetValue(Me.xp1RespuestaTest.persona, Nothing)
                                        Return Valor.ToString
                                End Select

                            Case Else
                                Dim propInfo As Reflection.PropertyInfo
                                Dim Valor As Object
                                ' A path whose first segment is not PERSONA reads a top-level
                                ' property of the whole reply.
                                propInfo = GetType(WSAFIPFE.afipPadronTest.personaReturn).GetProperty(cPropiedad, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                Valor = propInfo.GetValue(Me.xp1RespuestaTest, Nothing)
                                Return Valor.ToString
                        End Select
                    Catch ex As Exception
                        ' Error details are left in the shared error fields for the caller to read
                        ' after an empty result.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad1 & cPropiedad2 & cPropiedad3 & nIndice.ToString
                        bOK = False
                    End Try
                Else
                    ' The production branch reads xp1Respuesta, which must hold a reply from the
                    ' production service; if it is Nothing, the first member access throws and is
                    ' caught.
                    Try
                        Select Case cPropiedad
                            Case UCase("persona")
                                Select Case cPropiedad1
                                    Case UCase("claveinactivaasociada")
                                        Select Case cPropiedad2
                                            Case UCase("itemcantidad")
                                                Dim nNumeroElementos As Integer
                                                ' Counts claveInactivaAsociada entries of the
                                                ' production reply; a Nothing array ends in the
                                                ' Catch, as in the test branch.
                                                nNumeroElementos = xp1Respuesta.persona.claveInactivaAsociada.Length
                                                Return nNumeroElementos.ToString()
                                            Case Else
                                                Dim nNumeroElemento As Long
                                                nNumeroElemento = xp1Respuesta.persona.claveInactivaAsociada(nIndice).Value
                                                Return nNumeroElemento.ToString
                                        End Select
                                    Case UCase("domicilio")
                                        Select Case cPropiedad2
                                            Case UCase("itemcantidad")
                                                Dim nNumeroElementos As Integer
                                                nNumeroElementos = xp1Respuesta.persona.domicilio.Length
                                                Return nNumeroElementos.ToString()
                                            Case Else
                                                Dim propInfo As Reflection.PropertyInfo
                                                Dim Valor As Object
                                                propInfo = GetType(WSAFIPFE.afipPadron.domicilio).GetProperty(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                                ' Reads property cPropiedad2 of address nIndice in
                                                ' the production reply.
                                                Valor = propInfo.GetValue(Me.xp1Respuesta.persona.domicilio(nIndice), Nothing)
                                                Return Valor.ToString

                                        End Select
                                    Case UCase("dependencia")
                                        Dim propInfo As Reflection.PropertyInfo
                                        Dim Valor As Object
                                        propInfo = GetType(WSAFIPFE.afipPadron.dependencia).GetProperty(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                        Valor = propInfo.GetValue(Me.xp1Respuesta.persona.dependencia, Nothing)
                                        Return Valor.ToString
                                    Case Else
                                        Dim propInfo As Reflection.PropertyInfo
                                        Dim Valor As Object
                                        propInfo = GetType(WSAFIPFE.afipPadron.persona).GetProperty(cPropiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                        Valor = propInfo.GetValue(Me.xp1Respuesta.persona, Nothing)
                                        Return Valor.ToString
                                End Select

                            Case Else
                                Dim propInfo As Reflection.PropertyInfo
                                Dim Valor As Object
                                propInfo = GetType(WSAFIPFE.afipPadron.personaReturn).GetProperty(cPropiedad, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                Valor = propInfo.GetValue(Me.xp1Respuesta, Nothing)
                                Return Valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad1 & cPropiedad2 & cPropiedad3 & nIndice.ToString
                        bOK = False
                    End Try
                End If
        End Select
        ' Reached only when nothing returned inside the Try, that is, after a caught error or for
        ' an unanswered method; cString is still "".
        Return cString
    End Function

    ''' <summary>
    ''' Reads the xp100RespuestaTest reply with the same dotted-path parsing. Here "lista" walks
    ''' parameterList by nIndice and its attributeList by nSubIndice.
    ''' </summary>
    Public Overloads Function p100LeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim bOK As Boolean = True
        Dim cPropiedad As String = ""
        Dim cString As String
        Dim cPropiedad1 As String = ""
        Dim cPropiedad2 As String = ""
        Dim cPropiedad3 As String = ""

        cTexto = UCase(cTexto.Trim)
        cString = ""
        cMetodo = cMetodo.ToUpper()
        bOK = True

        Dim nPos As Integer
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad1 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad1 = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad2 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad2 = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If (nPos >= 0) Then
            cPropiedad3 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cPropiedad3 = cTexto
            cTexto = ""
        End If


        Select Case cMetodo
            Case UCase("getPersona"), UCase("p1getPersona")
                ' Only the test reply is read; when Modo is not Test nothing matches and the empty
                ' string is returned.
                If (Modo = Factura.modoFiscal.Test) Then
                    Try
                        Select Case cPropiedad
                            ' "metadata.X" reads property X of the reply's metadata object; no
                            ' index applies.
                            Case UCase("metadata")
                                Dim propInfo As Reflection.PropertyInfo
                                Dim Valor As Object
                                propInfo = GetType(WSAFIPFE.afipPadronTest100.metadata).GetProperty(cPropiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                Valor = propInfo.GetValue(Me.xp100RespuestaTest.metadata, Nothing)
                                Return Valor.ToString
                            Case UCase("lista")
                                Select Case cPropiedad1
                                    Case UCase("itemcantidad")
                                        ' Unlike the p1 readers, a missing list is answered with
                                        ' "0", so a caller's count loop runs zero times instead of
                                        ' hitting error 199.
                                        If xp100RespuestaTest.parameterCollection.parameterList Is Nothing Then
                                            Return "0"
                                        End If
                                        Dim itemcantidad As String
                                        itemcantidad = xp100RespuestaTest.parameterCollection.parameterList.Length.ToString
                                        Return itemcantidad
                                    Case UCase("atributo")
                                        Select Case cPropiedad2
                                            Case UCase("itemcantidad")
                                                ' "lista.atributo.itemcantidad" counts the
                                                ' attributes of parameter nIndice; a missing
                                                ' attributeList also gives "0".
                                                If xp100RespuestaTest.parameterCollection.parameterList(nIndice).attributeList Is Nothing Then
                                                    Return "0"
                                                End If
                                                Dim itemcantidad As String
                                                itemcantidad = xp100RespuestaTest.parameterCollection.parameterList(nIndice).attributeList.Length.ToString
                                                Return itemcantidad
                                            Case Else
                                                Dim propInfo As Reflection.PropertyInfo
                                                Dim Valor As Object
                                                propInfo = GetType(WSAFIPFE.afipPadronTest100.parameterAttribute).GetProperty(cPropiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                                ' Two indices apply: with nIndice 1 and nSubIndice
                                                ' 0, this reads property cPropiedad2 of the first
                                                ' attribute of the second parameter.
                                                Valor = propInfo.GetValue(Me.xp100RespuestaTest.parameterCollection.parameterList(nIndice).attributeList(nSubIndice), Nothing)
                                                Return Valor.ToString
                                        End Select
                                    Case Else
                                        Dim propInfo As Reflection.PropertyInfo
                                        Dim Valor As Object
                                        ' Any other second segment is a property of parameter
                                        ' nIndice, for example "lista.X" with nIndice 0 reads X of
                                        ' the first parameter.
                                        propInfo = GetType(WSAFIPFE.afipPadronTest100.parameter).GetProperty(cPropiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                        Valor = propInfo.GetValue(Me.xp100RespuestaTest.parameterCollection.parameterList(nIndice), Nothing)
                                        Return Valor.ToString
                                End Select
                            Case Else
                                Dim propInfo As Reflection.PropertyInfo
                                Dim Valor As Object
                                ' A first segment other than METADATA or LISTA reads a top-level
                                ' property of the reply.
                                propInfo = GetType(WSAFIPFE.afipPadronTest100.parameterCollectionReturn).GetProperty(cPropiedad, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
                                Valor = propInfo.GetValue(Me.xp100RespuestaTest, Nothing)
                                Return Valor.ToString
                        End Select
                    Catch ex As Exception
                        ' Failures are recorded the same way as in the other readers: error 199,
                        ' the joined segments and the index.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedad & cPropiedad1 & cPropiedad2 & cPropiedad3 & nIndice.ToString
                        bOK = False
                    End Try
                End If
        End Select
        ' Returns "" after a caught error, in non-test mode, or for an unanswered method.
        Return cString
    End Function

End Class
