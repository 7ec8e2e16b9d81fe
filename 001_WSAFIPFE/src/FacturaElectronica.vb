' Wraps the registry lookups A13, A100 and A4, and the dummy health checks and notices of several
' other services, as methods on the partial Factura class. Each method reads its inputs from
' fields of the class (mode, token and sign, taxpayer number, proxy settings, service addresses)
' and writes its results back into fields. Most of them return a Boolean that turns False when the
' service call throws, with the message in strUltimoMensajeError and code 6. Modo chooses between
' test and live proxy types or addresses. The live lookups also need p1TicketValido and, in Fiscal
' mode, p1LicenciaValida. When ArchivoXMLRecibido names a file, the reply is also written there as
' XML, and p13LeerPropiedad reads values from the reply that p13GetPersona stored, so it must run
' after it.
Option Explicit On
Option Strict Off

Imports Microsoft.VisualBasic
Imports System
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Xml.Serialization
Imports System.Web
Imports System.Xml
Imports WSAFIPFE.ServicioFE
Imports WSAFIPFEC
Imports System.ServiceModel
Imports System.ServiceModel.Security

Partial Public Class Factura


#Region "Padron A13 para obtener datos de persona"
    
    ''' <summary>
    ''' Looks up one person in the registry A13; the reply goes to xp13Respuesta in both modes. It
    ''' returns False only when the call or the ID conversion throws; the message goes to
    ''' strUltimoMensajeError with code 6.
    ''' </summary>
    Public Function p13GetPersona(cid As String) As Boolean
        Dim bRetorno = True
        ' The reply is cleared first, so a caller never reads a result left over from an earlier
        ' lookup.
        xp13Respuesta = Nothing
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Test mode skips the ticket and licence checks and calls the A13 test address. In
        ' live mode, if the ticket or licence is not valid, no call is made and True is still
        ' returned with the reply left as Nothing. Callers must check the reply as well as the
        ' return value.
        If Modo = modoFiscal.Test Then
            'test
            Dim ArchivoXML As String
            Dim idpersona As Long
            Dim resultado1 As WSPADRON13.personaReturn
            If bRetorno Then
                Try

                    Dim wsFE1 As New WSPADRON13.PersonaServiceA13
                    If ProxyUserName <> "" Then
                        wsFE1.Proxy = proxydatos()
                    End If
                    ' A blank ID becomes 0 so CLng gets a number. Any other text that is not a
                    ' whole number makes CLng throw, and the Catch turns that into error 6 with
                    ' the reply left as Nothing.
                    If cid.Trim = "" Then cid = "0"
                    idpersona = CLng(cid)
                    wsFE1.Url = p13DireccionServicioURLTest
                    ' The token and sign from the access ticket (p1token, p1sign) and the class's
                    ' own cuit, converted to Long, go with every lookup in this region, so a cuit
                    ' that is not numeric also ends in error 6.
                    resultado1 = wsFE1.getPersona(p1token, p1sign, CLng(cuit), idpersona)
                    ' The reply is stored before the file is written, so a failure while saving
                    ' the XML still leaves it in xp13Respuesta.
                    xp13Respuesta = resultado1
                    ArchivoXML = ArchivoXMLRecibido
                    ' An empty ArchivoXMLRecibido means no copy is wanted. A save failure is kept
                    ' apart in strArchivoXMLError and changes neither the return value nor the
                    ' error code.
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSPADRON13.personaReturn))
                            ' A StreamWriter opened on a path creates the file or overwrites an
                            ' existing one, so each lookup replaces the previous copy.
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, resultado1)
                            ' The XML reaches the file when the writer is closed after Serialize
                            ' returns.
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If

        ElseIf p1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And p1LicenciaValida)) Then

            Dim ArchivoXML As String
            Dim idpersona As Long
            Dim resultado1 As WSPADRON13.personaReturn
            Try
                Dim wsFE1 As New WSPADRON13.PersonaServiceA13
                If ProxyUserName <> "" Then
                    wsFE1.Proxy = proxydatos()
                End If
                ' The blank-ID and conversion rules are the same as in the test branch.
                If cid.Trim = "" Then cid = "0"
                idpersona = CLng(cid)
                wsFE1.Url = p13DireccionServicioURL
                ' This is the same call as the test branch, but it goes to p13DireccionServicioURL.
                resultado1 = wsFE1.getPersona(p1token, p1sign, CLng(cuit), idpersona)
                xp13Respuesta = resultado1
                ArchivoXML = ArchivoXMLRecibido
                If ArchivoXML <> "" Then
                    Try
                        Dim strWriter As System.IO.StreamWriter
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSPADRON13.personaReturn))
                        strWriter = New System.IO.StreamWriter(ArchivoXML)
                        x.Serialize(strWriter, resultado1)
                        strWriter.Close()
                    Catch excepcionGuardarXML As Exception
                        strArchivoXMLError = excepcionGuardarXML.Message
                    End Try
                End If
            Catch excepcion As Exception
                strUltimoMensajeError = excepcion.Message
                iUltimoNumeroError = 6
                bRetorno = False
            End Try
        End If
        Return bRetorno
    End Function

    ''' <summary>
    ''' Reads one value of the last A13 lookup (xp13Respuesta) as text, addressed by a dotted path
    ''' such as "persona.domicilio.localidad". The reply keeps the elements as the service sent
    ''' them, so each segment names a child element in any casing. The segment before the field of
    ''' a three-segment path is a list entry chosen by nIndice, counted from zero, and ITEMCANTIDAD
    ''' after a segment gives how many elements bear its name. A failure records error 199 and
    ''' returns "".
    ''' </summary>
    Public Function p13LeerPropiedad(cMetodo As String, cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As String
        ' The path "persona.nombre" becomes {"PERSONA","NOMBRE"}. Element names are upper-cased
        ' when compared, so matching ignores case.
        Dim cPartes() As String = cTexto.Trim.ToUpper.Split("."c)
        ' Any other method name falls through and returns "" without touching the error fields.
        Select Case cMetodo.ToUpper
            Case "getPersona".ToUpper, "p1getPersona".ToUpper, "p13getPersona".ToUpper
                Try
                    ' The walk starts at the loose elements kept in the reply's Any collection. If
                    ' no lookup has stored a reply, xp13Respuesta is Nothing, the access throws
                    ' and the result is error 199.
                    Dim hijos As IEnumerable(Of XmlElement) = xp13Respuesta.Any
                    Dim nodo As XmlElement = Nothing
                    For i As Integer = 0 To cPartes.Length - 1
                        Dim cParte As String = cPartes(i)
                        Dim iguales As List(Of XmlElement) = hijos.Where(Function(e) e.LocalName.ToUpper = cParte).ToList()
                        ' A count request stops the walk early. "persona.domicilio.ITEMCANTIDAD"
                        ' returns how many domicilio elements sit under the first persona, and "0"
                        ' if there are none, without an error.
                        If i + 1 < cPartes.Length AndAlso cPartes(i + 1) = "ITEMCANTIDAD" Then
                            Return iguales.Count.ToString()
                        End If
                        ' The index applies only to the next-to-last segment and never to the
                        ' first. For "persona.domicilio.localidad" with nIndice 2, i=0 picks
                        ' persona(0), i=1 picks domicilio(2) and i=2 picks localidad(0). For a
                        ' two-segment path nIndice is ignored. An index past the end, or a name
                        ' with no match, throws and gives error 199.
                        nodo = iguales(If(i > 0 AndAlso i = cPartes.Length - 2, nIndice, 0))
                        ' Only element children are kept, so text and comment nodes do not shift
                        ' the positions counted above.
                        hijos = nodo.ChildNodes.OfType(Of XmlElement)()
                    Next
                    ' InnerText joins all the text below the last element, so a path that stops at
                    ' a parent returns its children's text run together.
                    Return nodo.InnerText
                Catch ex As Exception
                    iUltimoNumeroError = 199
                    ' The message shows the path with its dots removed and the index appended, for
                    ' example "PERSONADOMICILIOLOCALIDAD2".
                    strUltimoMensajeError = ex.Message + " error propiedad" + String.Join("", cPartes) + nIndice.ToString()
                End Try
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Fetches a parameter collection by name into xp100RespuestaTest or xp100Respuesta. The
    ''' ticket, licence, blank-name and error rules are the same as in p13GetPersona.
    ''' </summary>
    Public Function p100GetPersona(cid As String) As Boolean
        Dim bRetorno = True
        ' Both reply fields are cleared because test and live replies have different types and
        ' only the one for the current mode gets filled.
        xp100Respuesta = Nothing
        xp100RespuestaTest = Nothing
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        If Modo = modoFiscal.Test Then
            'test
            Dim ArchivoXML As String
            Dim idpersona As Long
            Dim resultado100 As afipPadronTest100.parameterCollectionReturn
            If bRetorno Then
                Try

                    Dim wsFE1 As New afipPadronTest100.ParameterServiceA100
                    If ProxyUserName <> "" Then
                        wsFE1.Proxy = proxydatos()
                    End If
                    If cid.Trim = "" Then cid = "0"
                    ' cid is the collection name, sent as it is to getParameterCollectionByName.
                    wsFE1.Url = cp100DireccionServicioTestURL
                    ' Unlike the person lookups, the name is not converted to a number, so text
                    ' that is not numeric does not fail here.
                    resultado100 = wsFE1.getParameterCollectionByName(p1token, p1sign, CLng(cuit), cid)
                    ' Test replies go to xp100RespuestaTest, not xp100Respuesta, so callers must
                    ' read the field that matches Modo.
                    xp100RespuestaTest = resultado100
                    ArchivoXML = ArchivoXMLRecibido
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(afipPadronTest100.parameterCollectionReturn))
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, resultado100)
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If

        ElseIf p1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And p1LicenciaValida)) Then

            Dim ArchivoXML As String
            Dim idpersona As Long
            Dim resultado100 As afippadron100.parameterCollectionReturn
            Try
                Dim wsFE1 As New afippadron100.ParameterServiceA100
                If ProxyUserName <> "" Then
                    wsFE1.Proxy = proxydatos()
                End If
                If cid.Trim = "" Then cid = "0"
                wsFE1.Url = p100DireccionServicioURL
                ' Live replies use the live proxy type at p100DireccionServicioURL and land in
                ' xp100Respuesta.
                resultado100 = wsFE1.getParameterCollectionByName(p1token, p1sign, CLng(cuit), cid)
                xp100Respuesta = resultado100
                ArchivoXML = ArchivoXMLRecibido
                If ArchivoXML <> "" Then
                    Try
                        Dim strWriter As System.IO.StreamWriter
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(afippadron100.parameterCollectionReturn))
                        strWriter = New System.IO.StreamWriter(ArchivoXML)
                        x.Serialize(strWriter, resultado100)
                        strWriter.Close()
                    Catch excepcionGuardarXML As Exception
                        strArchivoXMLError = excepcionGuardarXML.Message
                    End Try
                End If
            Catch excepcion As Exception
                strUltimoMensajeError = excepcion.Message
                iUltimoNumeroError = 6
                bRetorno = False
            End Try
        End If
        Return bRetorno
    End Function
    ''' <summary>
    ''' Looks up one person in registry A4 in the same way as p13GetPersona. Test and live use
    ''' separate proxy types, so the reply lands in xp4RespuestaTest or xp4Respuesta by mode, and
    ''' both are cleared first. The error, ticket and licence rules match p13GetPersona.
    ''' </summary>
    Public Function p4GetPersona(cid As String) As Boolean
        Dim bRetorno = True
        xp4Respuesta = Nothing
        xp4RespuestaTest = Nothing
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        If Modo = modoFiscal.Test Then
            'test
            Dim ArchivoXML As String
            Dim idpersona As Long
            Dim resultado1 As afipPadronTest4.personaReturn
            If bRetorno Then
                Try

                    Dim wsFE1 As New afipPadronTest4.PersonaServiceA4
                    If ProxyUserName <> "" Then
                        wsFE1.Proxy = proxydatos()
                    End If
                    If cid.Trim = "" Then cid = "0"
                    ' The ID must convert to Long, and a blank one is sent as 0.
                    idpersona = CLng(cid)
                    wsFE1.Url = p4DireccionServicioURLTest
                    resultado1 = wsFE1.getPersona(p1token, p1sign, CLng(cuit), idpersona)
                    xp4RespuestaTest = resultado1
                    ArchivoXML = ArchivoXMLRecibido
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(afipPadronTest4.personaReturn))
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, resultado1)
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If

        ElseIf p1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And p1LicenciaValida)) Then

            Dim ArchivoXML As String
            Dim idpersona As Long
            Dim resultado1 As afipPadron4.personaReturn
            Try
                Dim wsFE1 As New afipPadron4.PersonaServiceA4
                If ProxyUserName <> "" Then
                    wsFE1.Proxy = proxydatos()
                End If
                If cid.Trim = "" Then cid = "0"
                idpersona = CLng(cid)
                wsFE1.Url = p4DireccionServicioURL
                resultado1 = wsFE1.getPersona(p1token, p1sign, CLng(cuit), idpersona)
                ' The live reply is an afipPadron4 type, distinct from the test type, which is why
                ' it has its own field.
                xp4Respuesta = resultado1
                ArchivoXML = ArchivoXMLRecibido
                If ArchivoXML <> "" Then
                    Try
                        Dim strWriter As System.IO.StreamWriter
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(afipPadron4.personaReturn))
                        strWriter = New System.IO.StreamWriter(ArchivoXML)
                        x.Serialize(strWriter, resultado1)
                        strWriter.Close()
                    Catch excepcionGuardarXML As Exception
                        strArchivoXMLError = excepcionGuardarXML.Message
                    End Try
                End If
            Catch excepcion As Exception
                strUltimoMensajeError = excepcion.Message
                iUltimoNumeroError = 6
                bRetorno = False
            End Try
        End If
        Return bRetorno
    End Function


#End Region

#Region "Controladores Generales"
    'Factura E
    Public Function fxDummy() As Boolean
        ' Checks the service's three servers through dummy, which needs no token. The three answer
        ' fields are blanked first, so a failed call leaves them empty. The error fields are not
        ' cleared on entry, so only the return value shows whether this call succeeded.
        Dim bRetorno As Boolean = True
        strfxRespuestaDummyDbServer = ""
        strfxRespuestaDummyAuthServer = ""
        strfxRespuestaDummyAppServer = ""
        If Modo = modoFiscal.Test Then
            If bRetorno Then
                Try
                    
                    ' No Url is set in test mode, so the address built into the FXTEST proxy class
                    ' is used.
                    Dim ct As New WSAFIPFEC.FXTEST.MTXCAService
                    If ProxyUserName <> "" Then
                        ct.Proxy = proxydatos()
                    End If

                    Dim ctrDummy As WSAFIPFEC.FXTEST.DummyResponseType
                    ctrDummy = ct.dummy
                    strfxRespuestaDummyDbServer = ctrDummy.dbserver
                    strfxRespuestaDummyAuthServer = ctrDummy.authserver
                    strfxRespuestaDummyAppServer = ctrDummy.appserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        Else
            If bRetorno Then
                Try
                    
                    ' Any mode other than Test uses the same FXTEST proxy type, pointed at
                    ' fxDireccionServicioURL.
                    Dim ctr As New WSAFIPFEC.FXTEST.MTXCAService
                    If ProxyUserName <> "" Then
                        ctr.Proxy = proxydatos()
                    End If
                    ctr.Url = fxDireccionServicioURL
                    Dim ctrDummy As WSAFIPFEC.FXTEST.DummyResponseType
                    ctrDummy = ctr.dummy
                    strfxRespuestaDummyDbServer = ctrDummy.dbserver
                    strfxRespuestaDummyAuthServer = ctrDummy.authserver
                    strfxRespuestaDummyAppServer = ctrDummy.appserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function
    'Liq. Prim. x Granos
    Public Function dDummy() As Boolean
        ' Only Test mode calls the service, at the proxy's built-in address. In any other mode
        ' nothing is called and True is returned with the three fields empty.
        Dim bRetorno As Boolean = True
        strdRespuestaDummyDbServer = ""
        strdRespuestaDummyAuthServer = ""
        strdRespuestaDummyAppServer = ""
        If Modo = modoFiscal.Test Then
            If bRetorno Then
                Try
                    
                    Dim ct As New WSAFIPFE.dAFIPTest.wDigDepFiel
                    If ProxyUserName <> "" Then
                        ct.Proxy = proxydatos()
                    End If

                    Dim ctrDummy As WSAFIPFE.dAFIPTest.WsDummyResponse
                    ctrDummy = ct.Dummy
                    strdRespuestaDummyDbServer = ctrDummy.dbserver
                    strdRespuestaDummyAuthServer = ctrDummy.authserver
                    strdRespuestaDummyAppServer = ctrDummy.appserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function
    'Liq. Prim. x Granos
    Public Function dAvisoDigit() As Boolean
        ' Sends a digitalization notice in Test mode only. In other modes nothing is sent and True
        ' is returned. The service's verdict comes back in strdRespuestaCodError and
        ' strdRespuestaDescError, which are reset first, while the return value only reports
        ' whether the call threw.
        Dim bRetorno As Boolean = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        strdRespuestaDescError = ""
        strdRespuestaCodError = 0
        If Modo = modoFiscal.Test Then
            'test
            If bRetorno Then
                Try
                    ' Authentication is rebuilt on each call from the fields cuit, dRol, dsign,
                    ' dTipoAgente and dtoken, so these must be set before calling.
                    Dim wa As New WSAFIPFE.dAFIPTest.Autenticacion
                    wa.Cuit = cuit
                    wa.Rol = dRol
                    wa.Sign = dsign
                    wa.TipoAgente = dTipoAgente
                    wa.Token = dtoken

                    Dim wr As WSAFIPFE.dAFIPTest.Recibo

                    Dim wf As WSAFIPFE.dAFIPTest.Familia
                    Dim wff() As WSAFIPFE.dAFIPTest.Familia
                    ' With no items, a one-slot array holding Nothing is sent instead of an empty
                    ' one. With dFamiliaItemCantidad 3, wff gets slots 0 to 2, copied from
                    ' adFamilia(0) to adFamilia(2). adFamilia must hold at least that many
                    ' entries, or the loop throws and error 6 is set.
                    If dFamiliaItemCantidad = 0 Then
                        ReDim wff(0)
                        wff(0) = Nothing
                    Else
                        ReDim wff(dFamiliaItemCantidad - 1)
                        For i = 0 To dFamiliaItemCantidad - 1
                            wf = New WSAFIPFE.dAFIPTest.Familia
                            wf.cantidad = adFamilia(i).cantidad
                            wf.codigo = adFamilia(i).codigo
                            wff(i) = wf
                        Next
                    End If

                    Dim ws1 As New WSAFIPFE.dAFIPTest.wDigDepFiel
                    If ProxyUserName <> "" Then
                        ws1.Proxy = proxydatos()
                    End If
                    wr = ws1.AvisoDigit(wa, dNroLegajo, dCuitDeclarante, dCuitPSad, dCuitIE, dCuitATA, dCodigo, dURL, wff, dTicket, dHashing, dCantidadTotal)
                    ' A rejection by the service arrives here as a code and text, not as an
                    ' exception, so True can come back with a nonzero strdRespuestaCodError.
                    strdRespuestaCodError = wr.codError
                    strdRespuestaDescError = wr.descError
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function
    'Liq. Prim. x Granos
    Public Function dAvisoRecepAcept() As Boolean
        ' Sends an acceptance notice in Test mode only. It uses the same authentication fields and
        ' result handling as dAvisoDigit but sends no item list.
        Dim bRetorno As Boolean = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        strdRespuestaDescError = ""
        strdRespuestaCodError = 0
        If Modo = modoFiscal.Test Then
            'test
            If bRetorno Then
                Try


                    Dim wa As New WSAFIPFE.dAFIPTest.Autenticacion
                    ' This new Recibo is replaced by the service reply below.
                    Dim wr As New WSAFIPFE.dAFIPTest.Recibo
                    wa.Cuit = cuit
                    wa.Rol = dRol
                    wa.Sign = dsign
                    wa.TipoAgente = dTipoAgente
                    wa.Token = dtoken

                    Dim ws1 As New WSAFIPFE.dAFIPTest.wDigDepFiel
                    If ProxyUserName <> "" Then
                        ws1.Proxy = proxydatos()
                    End If

                    wr = ws1.AvisoRecepAcept(wa, dNroLegajo, dCuitDeclarante, dCuitPSad, dCuitIE, dCodigo, dFechaHoraAcept, dTicket)
                    strdRespuestaDescError = wr.descError
                    strdRespuestaCodError = wr.codError
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function

    'Req. Gana Trigo
    Public Function gDummy() As Boolean
        ' Calls no service. Nothing converted to Boolean is False, so callers always get False.
        Return Nothing
    End Function
    'Req. Carnes
    Public Function g1Dummy() As Boolean

        ' A g1Version above zero hands the whole check to g2Dummy, which talks to the v30 service
        ' and fills the same three fields. The v11 code below runs only for 0 or less.
        If g1Version > 0 Then
            Return Me.g2Dummy
        End If

        Dim bRetorno As Boolean = True
        strgRespuestaDummyDbServer = ""
        strgRespuestaDummyAuthServer = ""
        strgRespuestaDummyAppServer = ""
        If Modo = modoFiscal.Test Then
            If bRetorno Then
                Try
                    Dim ct As New WSAFIPFE.g1AFIPTest.CTGService_v11
                    If ProxyUserName <> "" Then
                        ct.Proxy = proxydatos()
                    End If
                    ' Test mode sets its own address, g1DireccionServicioTestURL, on the test
                    ' proxy.
                    ct.Url = g1DireccionServicioTestURL
                    Dim dr As WSAFIPFE.g1AFIPTest.dummyResponseType
                    dr = ct.dummy
                    'Comienzo a persistir Ticket(XML)
                    Dim ArchivoXML = ArchivoXMLRecibido
                    ' The reply is saved before its fields are read, so the file is written even
                    ' if reading response throws afterwards and the call returns False.
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.dummyResponseType))
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, dr)
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                    'Fin persisto ticket
                    strgRespuestaDummyDbServer = dr.response.appserver
                    strgRespuestaDummyAuthServer = dr.response.authserver
                    strgRespuestaDummyAppServer = dr.response.dbserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        Else
            If bRetorno Then
                Try
                    ' Other modes use the separate g1AFIP proxy type at g1DireccionServicioURL.
                    Dim ctr As New WSAFIPFE.g1AFIP.CTGService_v11
                    ctr.Url = g1DireccionServicioURL
                    If ProxyUserName <> "" Then
                        ctr.Proxy = proxydatos()
                    End If

                    Dim drr As WSAFIPFE.g1AFIP.dummyResponseType
                    drr = ctr.dummy
                    'Comienzo a persistir Ticket(XML)
                    Dim ArchivoXML = ArchivoXMLRecibido
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.dummyResponseType))
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, drr)
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                    'Fin persisto ticket
                    strgRespuestaDummyDbServer = drr.response.dbserver
                    strgRespuestaDummyAuthServer = drr.response.authserver
                    strgRespuestaDummyAppServer = drr.response.appserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function

    'Avisos a CTG
    Friend Function g2Dummy() As Boolean
        ' Reached from g1Dummy when g1Version is above zero. It has the same shape as the v11
        ' check but uses CTGService_v30 proxies and the g2 test and live addresses, and both
        ' branches set their address explicitly.
        Dim bRetorno As Boolean = True
        strgRespuestaDummyDbServer = ""
        strgRespuestaDummyAuthServer = ""
        strgRespuestaDummyAppServer = ""
        If Modo = modoFiscal.Test Then
            If bRetorno Then
                Try

                    Dim ct As New WSAFIPFE.g2AFIPTest.CTGService_v30
                    If ProxyUserName <> "" Then
                        ct.Proxy = proxydatos()
                    End If
                    ct.Url = g2DireccionServicioTestURL
                    Dim dr As WSAFIPFE.g2AFIPTest.dummyResponseType
                    dr = ct.dummy
                    'Comienzo a persistir Ticket(XML)
                    Dim ArchivoXML = ArchivoXMLRecibido
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.dummyResponseType))
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, dr)
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                    'Fin persisto ticket
                    strgRespuestaDummyDbServer = dr.response.appserver
                    strgRespuestaDummyAuthServer = dr.response.authserver
                    strgRespuestaDummyAppServer = dr.response.dbserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        Else
            If bRetorno Then
                Try

                    Dim ctr As New WSAFIPFE.g2AFIP.CTGService_v30
                    If ProxyUserName <> "" Then
                        ctr.Proxy = proxydatos()
                    End If

                    ctr.Url = g2DireccionServicioURL
                    Dim drr As WSAFIPFE.g2AFIP.dummyResponseType
                    drr = ctr.dummy
                    'Comienzo a persistir Ticket(XML)
                    Dim ArchivoXML = ArchivoXMLRecibido
                    If ArchivoXML <> "" Then
                        Try
                            Dim strWriter As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.dummyResponseType))
                            strWriter = New System.IO.StreamWriter(ArchivoXML)
                            x.Serialize(strWriter, drr)
                            strWriter.Close()
                        Catch excepcionGuardarXML As Exception
                            strArchivoXMLError = excepcionGuardarXML.Message
                        End Try
                    End If
                    'Fin persisto ticket
                    strgRespuestaDummyDbServer = drr.response.appserver
                    strgRespuestaDummyAuthServer = drr.response.authserver
                    strgRespuestaDummyAppServer = drr.response.dbserver

                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 6
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function

#End Region

End Class
