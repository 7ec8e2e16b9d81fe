' Looks up a taxpayer in the AFIP registry web services and then checks which tax codes appear in
' the stored answer. p1GetPersona and the two VerificarImpuesto entry points switch on p1Version.
' They route to a version-specific lookup or check, and the p10 service path is used when no
' version case matches. Each lookup shown here clears its stored answers and the last-error fields
' before it runs. It then calls getPersona with p1token, p1sign, the own cuit and the requested
' id. The answer is kept in a field chosen by version and by Modo, and can also be written to an
' XML file. The check functions only read those stored answers through the LeerPropiedad helpers.
' A lookup must therefore run first, with the same p1Version and Modo, before any check can return
' True.
#Region "Imports"

Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ServiceModel

Imports QRCoder

Imports MySql.Data.MySqlClient

Imports Google.GData.Spreadsheets
Imports Google.GData.Client

#End Region

Public Partial Class Factura

#Region "Propiedades privadas"

#End Region

    ''' <summary>
    ''' Returns True when the lookup succeeded or was not attempted, and False only when a caught
    ''' exception occurs on the path taken. The answer itself is left in a field for later reads,
    ''' not returned.
    ''' </summary>
    Public Function p1GetPersona(ByVal cid As String) As Boolean
        'Devuelve la información de constribuyentes inscriptos en AFIP
        Dim bRes As Boolean

        ' Versions 52, 5, 55, 100, 13 and 4 hand the whole lookup to their own function and return
        ' its result. Any other value falls through to the p10 service code below.
        Select Case p1Version
            Case 52
                Return p52GetPersona(cid)
            Case 5, 55
                Return p5GetPersona(cid)
            Case 100
                Return p100GetPersona(cid)
            Case 13
                Return p13GetPersona(cid)
            Case 4
                Return p4GetPersona(cid)
        End Select

        ' Starts as success, so only a caught exception turns the result False.
        bRes = True

        ' Both the test and fiscal answers are cleared, so a failed call leaves no answer from an
        ' earlier taxpayer behind.
        xp1Respuesta = Nothing
        xp1RespuestaTest = Nothing

        ' The error message and number are reset so that after this call they describe only this
        ' lookup.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Test mode uses the test proxy class and the test URL, and stores into xp1RespuestaTest.
        ' The other branch uses the production class and xp1Respuesta.
        If Modo = modoFiscal.Test Then
            ' bRes was just set to True, so in test mode the call is always attempted, with no
            ' ticket or license check.
            If bRes Then
                Try
                    Dim xp1c As New WSAFIPFE.afipPadronTest.PersonaServiceA10()
                    Dim resp As WSAFIPFE.afipPadronTest.personaReturn
                    Dim constancia As Long

                    ' A proxy is assigned only when a proxy user name is configured. Otherwise the
                    ' client keeps its default proxy.
                    If ProxyUserName = "" Then
                    Else
                        xp1c.Proxy = proxydatos()
                    End If

                    ' An empty or blank id becomes "0", so CLng below gets a number. For example "
                    ' " is sent as constancia 0.
                    If cid.Trim = "" Then cid = "0"

                    ' A non-numeric id such as "20-123" makes CLng throw. That exception is caught
                    ' below, which sets error 6 and returns False.
                    constancia = CLng(cid)
                    xp1c.Url = p1DireccionServicioURLTest
                    ' The own cuit is also converted here, inside the Try, so a bad value for it
                    ' fails the same way as a bad id.
                    resp = xp1c.getPersona(p1token, p1sign, CLng(cuit), constancia)
                    ' The answer is stored before the XML dump, so a failure while writing the
                    ' file does not lose it.
                    xp1RespuestaTest = resp


                    ' When a file path is set, the answer is serialized to it with XmlSerializer.
                    ' Creating the StreamWriter from a path replaces any existing file.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim xs As XmlSerializer

                            xs = New XmlSerializer(GetType(WSAFIPFE.afipPadronTest.personaReturn))
                            sw = New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(sw, resp)
                            sw.Close()
                        Catch ex As Exception
                            ' File errors go only to strArchivoXMLError. bRes and the last-error
                            ' fields stay untouched, so the lookup still reports success.
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                Catch ex As Exception
                    ' Any exception from the client, the conversions or the call ends up here. It
                    ' sets the last message, error number 6 and a False result.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRes = False
                End Try
            End If
        Else
            ' When the ticket or the license is not valid, no call is made. The function then
            ' returns True while both answers are still Nothing, and the check functions will
            ' return False for every code.
            If p1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And p1LicenciaValida = True)) Then
                Try
                    Dim xp1c As New WSAFIPFE.afipPadron.PersonaServiceA10
                    Dim resp As WSAFIPFE.afipPadron.personaReturn
                    Dim constancia As Long

                    If ProxyUserName = "" Then
                    Else
                        xp1c.Proxy = proxydatos()
                    End If

                    If cid.Trim = "" Then cid = "0"

                    constancia = CLng(cid)
                    ' The fiscal branch uses the production URL field, not the test one.
                    xp1c.Url = p1DireccionServicioURL
                    resp = xp1c.getPersona(p1token, p1sign, CLng(cuit), constancia)
                    xp1Respuesta = resp

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim xs As XmlSerializer

                            xs = New XmlSerializer(GetType(WSAFIPFE.afipPadron.personaReturn))
                            sw = New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(sw, resp)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRes = False
                End Try
            End If
        End If

        ' True here does not prove that an answer was stored. See the fiscal condition above.
        Return bRes
    End Function

    ''' <summary>
    ''' Declared without a return type, so the Boolean from the called check is returned as Object.
    ''' p1VerificarImpuesto2 is the Boolean-typed counterpart.
    ''' </summary>
    Public Function p1VerificarImpuesto(ByVal codigo As Integer, ByVal estado As String)

        Select Case p1Version
            Case 52
                Return p52VerificarImpuesto(codigo, estado)
            Case 5, 55
                Return p5VerificarImpuesto(codigo, estado)
            Case 4
                Return p4VerificarImpuesto(codigo, estado)
        End Select

        ' Versions 100 and 13 and the default p10 path have no check here, so they return False
        ' without reading any answer.
        Return False
    End Function

    ''' <summary>
    ''' Dispatches exactly like p1VerificarImpuesto, but is typed Boolean and calls the ...2
    ''' variants.
    ''' </summary>
    Public Function p1VerificarImpuesto2(ByVal codigo As Integer, ByVal estado As String) As Boolean

        Select Case p1Version
            Case 52
                Return p52VerificarImpuesto2(codigo, estado)
            Case 5, 55
                Return p5VerificarImpuesto2(codigo, estado)
            Case 4
                Return p4VerificarImpuesto2(codigo, estado)
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Walks the tax list of the stored version 4 answer. It returns True at the first item whose
    ''' id equals icodigo and whose estado equals cestado, compared ignoring case and outer spaces.
    ''' </summary>
    Public Function p4VerificarImpuesto(ByVal icodigo As Integer, ByVal cestado As String)
        Dim bres As Boolean
        Dim impid As Integer
        Dim imptext As String
        Dim icantimp As Integer

        Dim ximp4test As Integer

        bres = False

        If Modo = modoFiscal.Test Then
            ' With no stored answer for the current mode, it returns False before any property is
            ' read.
            If xp4RespuestaTest Is Nothing Then
                Return bres
            End If
            ' Val turns the item count text into a number. An empty or non-numeric text gives 0,
            ' so "For 0 To -1" runs no iteration and the result stays False.
            icantimp = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.itemcantidad", "", 0, 0)))
            For ximp4test = 0 To icantimp - 1
                impid = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.idimpuesto", "", ximp4test, 0)))
                imptext = p4LeerPropiedad("p1getpersona", "persona.impuesto.estado", "", ximp4test, 0)

                ' VB's And evaluates both sides, so cestado is upper-cased on every iteration and
                ' must not be Nothing whenever the list has items. Example: icodigo 30 with
                ' cestado " activo " matches an item whose id is 30 and whose estado is "ACTIVO".
                If icodigo = impid And cestado.ToUpper.Trim = imptext.ToUpper.Trim Then
                    bres = True
                    Exit For
                End If
            Next
        Else
            ' The loop reads the same property paths as the test branch. Modo only decides which
            ' stored answer must be non-Nothing before reading.
            If xp4Respuesta Is Nothing Then
                Return bres
            End If
            icantimp = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.itemcantidad", "", 0, 0)))
            For ximp4test = 0 To icantimp - 1
                impid = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.idimpuesto", "", ximp4test, 0)))
                imptext = p4LeerPropiedad("p1getpersona", "persona.impuesto.estado", "", ximp4test, 0)

                If icodigo = impid And cestado.ToUpper.Trim = imptext.ToUpper.Trim Then
                    bres = True
                    Exit For
                End If
            Next
        End If

        Return bres
    End Function

    ''' <summary>
    ''' Same search as p4VerificarImpuesto, including the estado match, but typed Boolean.
    ''' </summary>
    Public Function p4VerificarImpuesto2(ByVal icodigo As Integer, ByVal cestado As String) As Boolean
        Dim bres As Boolean
        Dim impid As Integer
        Dim imptext As String
        Dim icantimp As Integer

        Dim ximp4test As Integer

        bres = False

        If Modo = modoFiscal.Test Then
            If xp4RespuestaTest Is Nothing Then
                Return bres
            End If
            icantimp = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.itemcantidad", "", 0, 0)))
            For ximp4test = 0 To icantimp - 1
                impid = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.idimpuesto", "", ximp4test, 0)))
                imptext = p4LeerPropiedad("p1getpersona", "persona.impuesto.estado", "", ximp4test, 0)

                If icodigo = impid And cestado.ToUpper.Trim = imptext.ToUpper.Trim Then
                    bres = True
                    Exit For
                End If
            Next
        Else
            If xp4Respuesta Is Nothing Then
                Return bres
            End If
            icantimp = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.itemcantidad", "", 0, 0)))
            For ximp4test = 0 To icantimp - 1
                impid = CInt(Val(p4LeerPropiedad("p1getpersona", "persona.impuesto.idimpuesto", "", ximp4test, 0)))
                imptext = p4LeerPropiedad("p1getpersona", "persona.impuesto.estado", "", ximp4test, 0)

                If icodigo = impid And cestado.ToUpper.Trim = imptext.ToUpper.Trim Then
                    bres = True
                    Exit For
                End If
            Next
        End If

        Return bres
    End Function

    ''' <summary>
    ''' Matches only on the tax id, since cestado takes no part in the comparison. It searches two
    ''' lists in turn, first the general regime taxes and then the monotributo taxes.
    ''' </summary>
    Public Function p5VerificarImpuesto(ByVal icodigo As Integer, ByVal cestado As String)
        Dim bres As Boolean
        Dim impid As Integer

        Dim icantimp5 As Integer
        Dim icantimp54 As Integer

        Dim ximp5 As Integer
        Dim ximp54 As Integer

        Dim ximp5test As Integer
        Dim ximp54test As Integer

        bres = False

        If Modo = modoFiscal.Test Then
            If xp5RespuestaTest Is Nothing Then
                Return bres
            End If
            ' Count and ids are read with the item index as the fourth argument. Val maps a
            ' missing count to 0, which skips the loop.
            icantimp5 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5test = 0 To icantimp5 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            ' A hit in the general regime list returns at once, so the monotributo list is read
            ' only when the first list had no match.
            If bres Then Return bres

            ' Example: code 20 listed only under monotributo misses in the first loop and is found
            ' here, so the result is True.
            icantimp54 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54test = 0 To icantimp54 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        Else
            ' The fiscal branch repeats the same two-list search. It only requires that
            ' xp5Respuesta was stored instead of the test answer.
            If xp5Respuesta Is Nothing Then
                Return bres
            End If
            icantimp5 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5 = 0 To icantimp5 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            If bres Then Return bres

            icantimp54 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54 = 0 To icantimp54 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        End If

        Return bres
    End Function

    ''' <summary>
    ''' Identical search to p5VerificarImpuesto, but typed Boolean.
    ''' </summary>
    Public Function p5VerificarImpuesto2(ByVal icodigo As Integer, ByVal cestado As String) As Boolean
        Dim bres As Boolean
        Dim impid As Integer

        Dim icantimp5 As Integer
        Dim icantimp54 As Integer

        Dim ximp5 As Integer
        Dim ximp54 As Integer

        Dim ximp5test As Integer
        Dim ximp54test As Integer

        bres = False

        If Modo = modoFiscal.Test Then
            If xp5RespuestaTest Is Nothing Then
                Return bres
            End If
            icantimp5 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5test = 0 To icantimp5 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            If bres Then Return bres

            icantimp54 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54test = 0 To icantimp54 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        Else
            If xp5Respuesta Is Nothing Then
                Return bres
            End If
            icantimp5 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5 = 0 To icantimp5 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            If bres Then Return bres

            icantimp54 = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54 = 0 To icantimp54 - 1
                impid = CInt(Val(p5LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        End If

        Return bres
    End Function

    ''' <summary>
    ''' Same two-list id search as the version 5 check. It reads through p52LeerPropiedad and
    ''' requires the version 52 answers that p52GetPersona stores.
    ''' </summary>
    Public Function p52VerificarImpuesto(ByVal icodigo As Integer, ByVal cestado As String)
        Dim bres As Boolean
        Dim impid As Integer

        Dim icantimp5 As Integer
        Dim icantimp54 As Integer

        Dim ximp5 As Integer
        Dim ximp54 As Integer

        Dim ximp5test As Integer
        Dim ximp54test As Integer

        bres = False

        If Modo = modoFiscal.Test Then
            If xp52RespuestaTest Is Nothing Then
                Return bres
            End If
            ' The general regime list is read first. Its count text goes through Val, so a missing
            ' count reads as 0 and the loop is skipped.
            icantimp5 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5test = 0 To icantimp5 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            ' A hit in the general regime list returns at once, so the monotributo list is read
            ' only on a miss.
            If bres Then Return bres

            icantimp54 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54test = 0 To icantimp54 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        Else
            ' The fiscal branch needs xp52Respuesta, which p52GetPersona fills only in fiscal
            ' mode.
            If xp52Respuesta Is Nothing Then
                Return bres
            End If
            icantimp5 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5 = 0 To icantimp5 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            If bres Then Return bres

            icantimp54 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54 = 0 To icantimp54 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        End If

        Return bres
    End Function

    ''' <summary>
    ''' Same search as p52VerificarImpuesto, but typed Boolean.
    ''' </summary>
    Public Function p52VerificarImpuesto2(ByVal icodigo As Integer, ByVal cestado As String) As Boolean
        Dim bres As Boolean
        Dim impid As Integer

        Dim icantimp5 As Integer
        Dim icantimp54 As Integer

        Dim ximp5 As Integer
        Dim ximp54 As Integer

        Dim ximp5test As Integer
        Dim ximp54test As Integer

        bres = False

        If Modo = modoFiscal.Test Then
            If xp52RespuestaTest Is Nothing Then
                Return bres
            End If

            icantimp5 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5test = 0 To icantimp5 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            If bres Then Return bres

            icantimp54 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54test = 0 To icantimp54 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54test, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        Else
            If xp52Respuesta Is Nothing Then
                Return bres
            End If
            icantimp5 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.itemcantidad", "", 0, 0)))
            For ximp5 = 0 To icantimp5 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosregimengeneral.impuesto.idImpuesto", "", ximp5, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
            If bres Then Return bres

            icantimp54 = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.itemcantidad", "", 0, 0)))
            For ximp54 = 0 To icantimp54 - 1
                impid = CInt(Val(p52LeerPropiedad("p1getpersona", "datosMonotributo.impuesto.idImpuesto", "", ximp54, 0)))

                If icodigo = impid Then
                    bres = True
                    Exit For
                End If
            Next
        End If

        Return bres
    End Function

    ''' <summary>
    ''' Version 52 lookup. It uses the A5 client's getPersona_v2 call and stores the answer in
    ''' xp52Respuesta or xp52RespuestaTest. Unlike the p10 and version 5 paths, an invalid ticket in
    ''' test mode is reported as a failure.
    ''' </summary>
    Public Function p52GetPersona(ByVal cid As String) As Boolean
        'Devuelve la información de constribuyentes inscriptos en AFIP
        Dim bRes As Boolean

        bRes = True

        ' Both answers are cleared before each call, so that a failed lookup leaves no earlier
        ' taxpayer's answer for p52VerificarImpuesto to read.
        xp52Respuesta = Nothing
        xp52RespuestaTest = Nothing

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        If Modo = modoFiscal.Test Then
            ' In test mode an invalid ticket skips the call and sets its own error, instead of
            ' returning True with nothing stored.
            If p1TicketValido Then
                Try
                    ' The test call goes to the version 5 test URL, so that address must be
                    ' configured even when p1Version is 52.
                    Dim xp1v5 As New afipPadronTest5.PersonaServiceA5
                    Dim resp As afipPadronTest5.personaReturn
                    Dim constancia As Long

                    If ProxyUserName = "" Then
                    Else
                        xp1v5.Proxy = proxydatos()
                    End If

                    If cid.Trim = "" Then cid = "0"

                    constancia = CLng(cid)
                    xp1v5.Url = p5DireccionServicioURLTest

                    ' The call goes through getPersona_v2 rather than getPersona. The returned
                    ' object is of the same personaReturn type, which the XML dump below
                    ' serializes.
                    resp = xp1v5.getPersona_v2(p1token, p1sign, CLng(cuit), constancia)
                    xp52RespuestaTest = resp


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim xs As XmlSerializer

                            xs = New XmlSerializer(GetType(afipPadronTest5.personaReturn))
                            sw = New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(sw, resp)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRes = False
                End Try
            Else
                ' Sets error 66 and a fixed message, so a caller can tell a missing ticket apart
                ' from the exception case (error 6).
                strUltimoMensajeError = "ticket inválido"
                iUltimoNumeroError = 66
                bRes = False
            End If
        Else
            ' When the ticket or the license check fails in fiscal mode, there is no else branch.
            ' The function returns True with xp52Respuesta still Nothing.
            If p1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And p1LicenciaValida = True)) Then
                Try
                    Dim xp1v5 As New afipPadronTest5.PersonaServiceA5
                    Dim resp As afipPadronTest5.personaReturn
                    Dim constancia As Long

                    If ProxyUserName = "" Then
                    Else
                        xp1v5.Proxy = proxydatos()
                    End If

                    If cid.Trim = "" Then cid = "0"

                    constancia = CLng(cid)
                    ' The fiscal lookup uses the version 5 production URL field.
                    xp1v5.Url = p5DireccionServicioURL
                    resp = xp1v5.getPersona_v2(p1token, p1sign, CLng(cuit), constancia)
                    xp52Respuesta = resp

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim xs As XmlSerializer

                            xs = New XmlSerializer(GetType(afipPadronTest5.personaReturn))
                            sw = New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(sw, resp)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRes = False
                End Try
            End If
        End If

        Return bRes
    End Function

    ''' <summary>
    ''' Version 5 lookup, also used for version 55. It follows the same steps as the p10 path with
    ''' the A5 clients and getPersona. The answer goes to xp5Respuesta or xp5RespuestaTest, which
    ''' p5VerificarImpuesto reads.
    ''' </summary>
    Public Function p5GetPersona(ByVal cid As String) As Boolean
        'Devuelve la información de constribuyentes inscriptos en AFIP
        Dim bRes As Boolean

        bRes = True

        xp5Respuesta = Nothing
        xp5RespuestaTest = Nothing

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        If Modo = modoFiscal.Test Then
            If bRes Then
                Try
                    ' bRes is True at this point, so in test mode the call runs with no ticket
                    ' check, as in the p10 path.
                    Dim xp1v5 As New WSAFIPFE.afipPadronTest5.PersonaServiceA5()
                    Dim resp As WSAFIPFE.afipPadronTest5.personaReturn
                    Dim constancia As Long

                    If ProxyUserName = "" Then
                    Else
                        xp1v5.Proxy = proxydatos()
                    End If

                    If cid.Trim = "" Then cid = "0"

                    constancia = CLng(cid)
                    xp1v5.Url = p5DireccionServicioURLTest
                    ' Plain getPersona is used here, whereas p52GetPersona calls getPersona_v2 on
                    ' the same service class.
                    resp = xp1v5.getPersona(p1token, p1sign, CLng(cuit), constancia)
                    xp5RespuestaTest = resp


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim xs As XmlSerializer

                            xs = New XmlSerializer(GetType(WSAFIPFE.afipPadronTest5.personaReturn))
                            sw = New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(sw, resp)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRes = False
                End Try
            End If
        Else
            ' In fiscal mode an invalid ticket or license skips the call. The result stays True
            ' and xp5Respuesta stays Nothing.
            If p1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And p1LicenciaValida = True)) Then
                Try
                    Dim xp1v5 As New WSAFIPFE.afipPadron5.PersonaServiceA5
                    Dim resp As WSAFIPFE.afipPadron5.personaReturn
                    Dim constancia As Long

                    If ProxyUserName = "" Then
                    Else
                        xp1v5.Proxy = proxydatos()
                    End If

                    If cid.Trim = "" Then cid = "0"

                    constancia = CLng(cid)
                    xp1v5.Url = p5DireccionServicioURL
                    resp = xp1v5.getPersona(p1token, p1sign, CLng(cuit), constancia)
                    ' Stored before the XML dump, so a file error does not discard the answer.
                    xp5Respuesta = resp

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim xs As XmlSerializer

                            xs = New XmlSerializer(GetType(WSAFIPFE.afipPadron5.personaReturn))
                            sw = New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(sw, resp)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRes = False
                End Try
            End If
        End If

        ' False only after a caught exception. XML file errors show up only in strArchivoXMLError.
        Return bRes
    End Function

End Class
