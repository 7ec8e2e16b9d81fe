Imports System.IO
Imports System.Xml.Serialization
Imports System.Text
''' <summary>
''' Exposes the class to COM under the three identifiers declared below, so those constants must
''' stay unchanged for clients that were already registered against them.
''' </summary>
<ComClass(cfeur.ClassId, cfeur.InterfaceId, cfeur.EventsId)> _
Public Class cfeur

    Public Const ClassId As String = "e64e939f-db3c-4953-a600-4fa963528c09"
    Public Const InterfaceId As String = "fe70b778-5461-4a98-b2f2-fbcde2424c9f"
    Public Const EventsId As String = "b0b38017-1e91-4629-81a4-7a9d9ce31fc1"

    Friend Const DireccionServicioTest As String = "https://efactura.dgi.gub.uy:6443/ePrueba/ws_eprueba"
    Friend Const PermisoCFC As Integer = 2
    Friend Const cfcNombreServicio As String = "anmat"
    Private oLicencia As Factura.SClicencia
    ''' <summary>
    ''' Holds the field values loaded through CargarDato, keyed by the trimmed upper-case field name
    ''' with the value kept as a string. It stays Nothing until the first CargarDato and returns to
    ''' Nothing after LimpiarDatos.
    ''' </summary>
    Friend cDatos As Collection = Nothing
    ' Estado interno
    Private strUltimoMensajeError As String
    ''' <summary>
    ''' Together with strUltimoMensajeError, holds the error state. Most public methods here reset
    ''' it or overwrite it, so callers should read it right after the call that failed.
    ''' </summary>
    Private iUltimoNumeroError As Integer
    ''' <summary>
    ''' Set by iniciar and by the Modo property; the shown code only stores it and exposes it.
    ''' </summary>
    Private iModo As Integer
    Private strProxyUserName As String
    Private strProxyUserPassword As String
    Private strProxyDomain As String
    Private strProxyHost As String
    Private strProxyPort As Integer
    ''' <summary>
    ''' Filled by iniciar, or by ActivarLicencia when it succeeds, and compared with the license
    ''' data in LicenciaDatosValida. It starts empty from the constructor.
    ''' </summary>
    Private strRUC As String
    Private strArchivoXMLRecibido As String
    Private strArchivoXMLEnviado As String
    Private strArchivoXMLError As String
    Private strArchivoError As String
    Private iIndiceItem As Integer

    ''' <summary>
    ''' One CAE record held in memory. The CAE properties below read and write its fields directly,
    ''' converting the two dates to and from eight-digit year-month-day text.
    ''' </summary>
    Friend Structure CAE
        Dim tcfe As Integer
        Dim ta As String
        Dim serie As String
        Dim rucE As String
        Dim na As String
        Dim hnro As String
        Dim fvd As DateTime
        Dim fa As DateTime
        Dim dnro As String
    End Structure

    ''' <summary>
    ''' Backing storage for every CAE property; it is never cleared, so values persist between uses
    ''' of the object.
    ''' </summary>
    Private xCAE As CAE

    ' Atributos directos del CAE

    ' Tipo del comprobante (eFactura, eTicket, etc).  Longitud 3
    Property CAEtcfe() As Integer
        Get
            Return xCAE.tcfe
        End Get
        Set(ByVal Value As Integer)
            xCAE.tcfe = Value
        End Set
    End Property

    ' Tipo de área de negocio.  Longitud 1.  F=Facturación, etc
    Property CAEta() As String
        Get
            Return xCAE.ta
        End Get
        Set(ByVal Value As String)
            xCAE.ta = Value
        End Set
    End Property

    ' Serie.  Longitud 2
    Property CAEserie() As String
        Get
            Return xCAE.serie
        End Get
        Set(ByVal Value As String)
            xCAE.serie = Value
        End Set
    End Property

    ' RUC de la empresa emisora
    Property CAErucE() As String
        Get
            Return xCAE.rucE
        End Get
        Set(ByVal Value As String)
            xCAE.rucE = Value
        End Set
    End Property

    ' Nombre del solicitante del CAE
    Property CAEna() As String
        Get
            Return xCAE.na
        End Get
        Set(ByVal Value As String)
            xCAE.na = Value
        End Set
    End Property


    Property CAEhnro() As String
        Get
            Return xCAE.hnro
        End Get
        Set(ByVal Value As String)
            xCAE.hnro = Value
        End Set
    End Property

    ' Fecha válida desde.  Formato: aaaammdd
    Property CAEfvd() As String
        Get
            Return xCAE.fvd.ToString("yyyyMMdd")
        End Get
        Set(ByVal Value As String)
            ' An empty string stores a fixed default date instead of throwing. Any other value
            ' must match yyyyMMdd exactly, or ParseExact throws to the caller.
            If Value = "" Then
                xCAE.fvd = DateTime.ParseExact("20010101", "yyyyMMdd", Nothing)
            Else
                xCAE.fvd = DateTime.ParseExact(Value, "yyyyMMdd", Nothing)
            End If
        End Set
    End Property

    ' Fecha válida hasta.  Formato aaaammdd
    Property CAEfa() As String
        Get
            Return xCAE.fa.ToString("yyyyMMdd")
        End Get
        Set(ByVal Value As String)
            ' Uses the same empty-string fallback and strict yyyyMMdd parsing as CAEfvd.
            If Value = "" Then
                xCAE.fa = DateTime.ParseExact("20010101", "yyyyMMdd", Nothing)
            Else
                xCAE.fa = DateTime.ParseExact(Value, "yyyyMMdd", Nothing)
            End If
        End Set
    End Property

    ' Desde número CAE.  Longitud 7
    Property CAEdnro() As String
        Get
            Return xCAE.dnro
        End Get
        Set(ByVal Value As String)
            xCAE.dnro = Value
        End Set
    End Property

    ' Devuelve el RUC del emisor
    ReadOnly Property RUC() As String
        Get
            ' Empty until iniciar or a successful ActivarLicencia sets it.
            Return strRUC
        End Get
    End Property


    ' Devuelve el ultimo mensaje de error producido
    ReadOnly Property UltimoMensajeError() As String
        Get
            Return strUltimoMensajeError
        End Get
    End Property

    ' Devuelve el numero del ultimo error
    ReadOnly Property UltimoNumeroError() As Integer
        Get
            Return iUltimoNumeroError
        End Get
    End Property

    ' El la propiedad fundamental para cambiar entre el modo testing y modo fiscal
    Property Modo() As Integer
        Get
            Return iModo
        End Get
        Set(ByVal Value As Integer)
            iModo = Value
        End Set
    End Property

    ' Devuelve la version del ensamblado
    ReadOnly Property revision() As String
        Get
            Dim miObjeto As System.Reflection.Assembly
            Dim cadena As String
            ' Reads the file version of the DLL that is running, using its on-disk location,
            ' rather than the assembly version attribute.
            miObjeto = System.Reflection.Assembly.GetExecutingAssembly
            cadena = miObjeto.Location
            Return FileVersionInfo.GetVersionInfo(cadena).FileVersion
        End Get
    End Property
    Friend ReadOnly Property Licencia() As Factura.SClicencia
        Get
            Return oLicencia
        End Get
    End Property
    ReadOnly Property LicenciaArchivoValido() As Boolean
        Get
            ' Only shows whether a license object was loaded; it does not check the RUC or the
            ' dates.
            If oLicencia Is Nothing Then
                Return False
            End If
            Return True
        End Get
    End Property
    ReadOnly Property LicenciaCodigo() As String
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.Codigo
            End If
            Return ""
        End Get
    End Property

    ReadOnly Property LicenciaDatos() As String
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.Datos
            End If
            Return ""
        End Get
    End Property

    ReadOnly Property LicenciaDatosValida() As Boolean
        Get
            If Not Licencia Is Nothing Then
                ' Both sides are trimmed before comparing. When no RUC has been set yet, RUC is
                ' empty, so this is true only if the license data is also blank or whitespace.
                If LicenciaDatos.Trim = RUC.Trim Then
                    Return True
                End If
                Return False
            End If
            Return False
        End Get
    End Property

    ReadOnly Property LicenciaFecha() As Date
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.Fecha
            End If
            ' Returned when no license is loaded, so callers can tell that case apart from a real
            ' license date.
            Return CDate("01/01/1900")
        End Get
    End Property




    ReadOnly Property LicenciaFechaValida(ByVal dFecha As Date) As Boolean
        Get
            If Not Licencia Is Nothing Then
                ' The limit is inclusive: a date equal to Hasta still counts as valid, and only a
                ' later date fails. With no license loaded the result is always False.
                If dFecha > Licencia.Hasta Then
                    Return False
                End If
                Return True
            End If
            Return False
        End Get
    End Property


    ReadOnly Property LicenciaHasta() As Date
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.Hasta
            End If
            Return CDate("01/01/1900")
        End Get
    End Property

    ReadOnly Property LicenciaValor() As Integer
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.valor
            End If
            Return 0
        End Get
    End Property

    ReadOnly Property LicenciaLimite() As Integer
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.Limite
            End If
            Return 0
        End Get
    End Property

    ReadOnly Property LicenciaUsado() As Integer
        Get
            If Not Licencia Is Nothing Then
                Return Licencia.Usado
            End If
            Return 0
        End Get
    End Property

    'Variables para implementacion de proxi
    Property IndiceItem() As Integer
        Get
            IndiceItem = iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set
    End Property
    Property ProxyUserName() As String
        Get
            ProxyUserName = strProxyUserName
        End Get
        Set(ByVal Value As String)
            strProxyUserName = Value
        End Set
    End Property
    Property ProxyDomain() As String
        Get
            ProxyDomain = strProxyDomain
        End Get
        Set(ByVal Value As String)
            strProxyDomain = Value
        End Set
    End Property
    Property ProxyHost() As String
        Get
            ProxyHost = strProxyHost
        End Get
        Set(ByVal Value As String)
            strProxyHost = Value
        End Set
    End Property

    Property ProxyPort() As Integer
        Get
            ProxyPort = strProxyPort
        End Get
        Set(ByVal Value As Integer)
            strProxyPort = Value
        End Set
    End Property

    Property ProxyUserPassword() As String
        Get
            ProxyUserPassword = strProxyUserPassword
        End Get
        Set(ByVal Value As String)
            strProxyUserPassword = Value
        End Set

    End Property
    '-----------------------------------------------------------------------------------------------
    Property ArchivoXMLRecibido() As String
        Get
            ArchivoXMLRecibido = strArchivoXMLRecibido
        End Get
        Set(ByVal Value As String)
            strArchivoXMLRecibido = Value
        End Set

    End Property

    Property ArchivoError() As String
        Get
            ArchivoError = strArchivoError
        End Get
        Set(ByVal Value As String)
            strArchivoError = Value
        End Set

    End Property
    Property ArchivoXMLEnviado() As String
        Get
            ArchivoXMLEnviado = strArchivoXMLEnviado
        End Get
        Set(ByVal Value As String)
            strArchivoXMLEnviado = Value
        End Set
    End Property


    Public Function LeerLicencia(ByVal textoRutaArchivoLicencia As String) As Boolean
        Dim bResultado As Boolean = False
        ' Cleared first so that a failed read never leaves an older license in place; every
        ' Licencia property then reports its fallback value.
        oLicencia = Nothing
        Try
            Dim mispermisos As Factura.SCActivador = New Factura.SCActivador
            If mispermisos.LeerLicencia(textoRutaArchivoLicencia) Then
                oLicencia = mispermisos.licencia
                bResultado = True
            Else
                ' Second attempt with the other reader on the same path. The activator's error is
                ' copied only when both readers fail.
                If mispermisos.LeerLicenciaJ(textoRutaArchivoLicencia) Then
                    oLicencia = mispermisos.licencia
                    bResultado = True
                Else
                    strUltimoMensajeError = mispermisos.UltimoMensajeError
                    iUltimoNumeroError = mispermisos.UltimoNumeroError
                End If
            End If
        Catch ex As Exception
            ' An exception from either reader is reported under this fixed code, with the
            ' exception text as the message.
            iUltimoNumeroError = 6
            strUltimoMensajeError = ex.Message
        End Try
salir:
        Return bResultado
    End Function
    Private Function LeerLicenciaJ(ByVal textoRutaArchivoLicencia As String) As Boolean
        Dim bResultado As Boolean = False
        ' Same contract as LeerLicencia, but it tries only the second reader.
        oLicencia = Nothing
        Try
            Dim mispermisos As Factura.SCActivador = New Factura.SCActivador
            If mispermisos.LeerLicenciaJ(textoRutaArchivoLicencia) Then
                oLicencia = mispermisos.licencia
                bResultado = True
            Else
                strUltimoMensajeError = mispermisos.UltimoMensajeError
                iUltimoNumeroError = mispermisos.UltimoNumeroError
            End If
        Catch ex As Exception
            iUltimoNumeroError = 6
            strUltimoMensajeError = ex.Message
        End Try
salir:
        Return bResultado
    End Function
    Public Function ActivarLicenciaSiNoExiste(ByVal rucTexto As String, ByVal textoRutaArchivoLicencia As String, ByVal strGMail As String, ByVal strPassword As String) As Boolean
        Dim bResultado As Boolean = False

        ' A license already on disk is reused only if all three checks pass: the code equals the
        ' mail with every '@' turned into '.', the data equals the RUC exactly with no trimming,
        ' and today is not past Hasta.
        If LeerLicencia(textoRutaArchivoLicencia) Then
            If LicenciaCodigo = strGMail.Replace("@", ".") And LicenciaDatos = rucTexto And LicenciaFechaValida(Today) = True Then
                bResultado = True
            End If
        End If


        If bResultado = False Then
            ' Without a mail address no activation is attempted, and the method returns False. A
            ' license loaded on the line above but rejected stays loaded.
            If strGMail = "" Then
                GoTo salir
            End If

            ' ActivarLicencia only downloads the file, so it is read again to load it into
            ' oLicencia; the final result is the outcome of that read.
            bResultado = ActivarLicencia(rucTexto, textoRutaArchivoLicencia, strGMail, strPassword)
            If bResultado Then
                bResultado = LeerLicencia(textoRutaArchivoLicencia)
            End If
        End If
salir:
        Return bResultado
    End Function


    Public Function ActivarLicencia(ByVal rucTexto As String, ByVal textoRutaArchivoLicencia As String, ByVal strGMail As String, ByVal strPassword As String) As Boolean
        Dim bResultado As Boolean = False

        Try
            'verificar conexión
            Dim mispermisos As Factura.SCActivador = New Factura.SCActivador
            ' Four steps run in this order, and each runs only if the previous one succeeded: test
            ' the credentials, connect, activate the RUC, then download the license to the given
            ' path. A failure copies the activator's error number and adds a prefix naming the
            ' step that failed.
            If mispermisos.TestConexion(strGMail.Trim, strPassword.Trim) Then
                If mispermisos.ConectarPermisos() Then
                    If mispermisos.activar(rucTexto) Then
                        If mispermisos.DescargarLicencia(rucTexto, textoRutaArchivoLicencia) Then
                            bResultado = True
                            ' The RUC is stored only after the download succeeds; a failed step
                            ' leaves the previous value in place.
                            strRUC = rucTexto
                            GoTo salir
                        Else
                            iUltimoNumeroError = mispermisos.UltimoNumeroError
                            strUltimoMensajeError = "fallo descargar licencia-" & mispermisos.UltimoMensajeError
                        End If
                    Else
                        iUltimoNumeroError = mispermisos.UltimoNumeroError
                        strUltimoMensajeError = "fallo activacion-" & mispermisos.UltimoMensajeError
                    End If
                Else
                    iUltimoNumeroError = mispermisos.UltimoNumeroError
                    strUltimoMensajeError = "fallo permisos-" & mispermisos.UltimoMensajeError
                End If
            Else
                iUltimoNumeroError = mispermisos.UltimoNumeroError
                strUltimoMensajeError = "fallo conexión-" & mispermisos.UltimoMensajeError
            End If

        Catch ex As Exception
            ' Exceptions from any step are reported under this fixed code instead of the
            ' activator's own number.
            iUltimoNumeroError = 7
            strUltimoMensajeError = ex.Message
        End Try
salir:
        Return bResultado
    End Function

    Public Function iniciar(ByVal iModoFiscal As Integer, ByVal rucTexto As String, ByVal textoRutaArchivoCertificado As String, ByVal textoRutaArchivoLicencia As String) As Boolean
        Dim bResultado As Boolean
        ' In mode 0 the result depends on the license read. In any other mode a license is still
        ' loaded if one can be read, but the method returns True either way.
        If iModoFiscal = 0 Then
            bResultado = LeerLicencia(textoRutaArchivoLicencia)
        Else
            bResultado = LeerLicencia(textoRutaArchivoLicencia)
            bResultado = True
        End If
        ' si todo salio bien cargar los siguentes datos
        iModo = iModoFiscal
        ' This runs after the license read, so an error recorded by that read is erased. Callers
        ' must rely on the return value or on LicenciaArchivoValido.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strRUC = rucTexto
salir:
        Return bResultado
    End Function

    Public Sub New()
        MyBase.New()

        ' Starts in mode 0 with no error, an empty RUC, no license and no loaded data.
        iModo = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strRUC = ""

    End Sub

    Public Sub prueba2()

        Dim Envio As utipos.EnvioCFE
        Dim Comprobante As utipos.CFEDefType
        Dim e As utipos.CFEDefTypeEFact

        Envio = New utipos.EnvioCFE
        Comprobante = New utipos.CFEDefType
        e = New utipos.CFEDefTypeEFact
    End Sub


    Sub EnviarCAE()

        Dim ws As New WSAFIPFE.cfeurtest.WS_eFactura
        Dim Codigo As New WSAFIPFE.cfeurtest.Data
        Dim caedata As utipos.CAEdefType
        Dim da As utipos.CAEdefTypeDA
        Dim sig As utipos.SignatureType
        caedata = New utipos.CAEdefType
        da = New utipos.CAEdefTypeDA
        sig = New utipos.SignatureType
        ' Builds the CAE data from values previously stored with CargarDato. Keys are matched
        ' without regard to case, and a missing key yields an empty string.
        da.DNro = LeerDato("DNro")
        da.HNro = LeerDato("HNro")
        da.FA = LeerDatoFecha("FA")
        da.FVD = LeerDatoFecha("FVD")
        da.NA = LeerDato("NA")
        da.RucE = LeerDato("RucE")
        da.Serie = LeerDato("Serie")
        da.TA = LeerDato("TA")
        ' Fails if TCFE was never loaded, because CInt cannot convert an empty string.
        da.TCFE = CInt(LeerDato("TCFE"))
        caedata.TmstFrma = LeerDatoFecha("TmstFrma")
        caedata.version = LeerDato("version")
        caedata.DA = da

        ' Points the service client at the test address no matter what Modo holds.
        ws.Url = DireccionServicioTest

        Dim reader As StreamReader
        Dim mystring As String
        Dim encoding As ASCIIEncoding
        ' Serializes only the DA part as XML into memory and shows it in a message box.
        Dim x As XmlSerializer = New XmlSerializer(GetType(utipos.CAEdefTypeDA))
        encoding = New ASCIIEncoding
        Dim ms As New MemoryStream
        x.Serialize(ms, da)
        ' The stream is rewound after writing; without this, ReadToEnd would start at the end and
        ' return nothing.
        ms.Position = 0
        reader = New StreamReader(ms)
        mystring = reader.ReadToEnd
        MsgBox(mystring)


    End Sub


    ' Establece datos a ser transmitidos para un comprobante.  Cada dato se pasa como un par clave-valor
    Public Function CargarDato(ByVal strCampo As String, ByVal strValor As String) As Boolean
        ' Creo una variable local, donde se almacenara el resultado de que se ejecuta
        Dim bRetFunction As Boolean
        ' Keys are normalized, so "dnro" and " DNro " refer to the same entry.
        strCampo = strCampo.ToUpper.Trim
        bRetFunction = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The collection is created on first use, including after LimpiarDatos has set it back to
        ' Nothing.
        If cDatos Is Nothing Then
            cDatos = New Collection
        End If
        Try
            ' Adding a key that already exists throws. The handler then replaces the old entry, so
            ' the last value loaded for a field wins, and False comes back only if the replacement
            ' also fails.
            cDatos.Add(strValor, strCampo)
            bRetFunction = True
        Catch ex As Exception
            Try
                cDatos.Remove(strCampo)
                cDatos.Add(strValor, strCampo)
                bRetFunction = True
            Catch ex2 As Exception
                bRetFunction = False
            End Try
        End Try
        CargarDato = bRetFunction
    End Function

    ' Devuelve el valor cargado para un dato
    Public Function LeerDato(ByVal strCampo As String) As String
        Dim bRetFunction As Boolean
        Dim sData As String = ""
        ' Uses the same key normalization as CargarDato.
        strCampo = strCampo.ToUpper.Trim
        bRetFunction = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' A missing key, or a collection that was never created, throws here; the exception is
        ' swallowed and an empty string is returned.
        Try
            sData = cDatos.Item(strCampo)
        Catch ex As Exception
            bRetFunction = False
        End Try
        LeerDato = sData
    End Function

    Public Function LeerDatoDecimal(ByVal strCampo As String) As Decimal
        Dim bRetFunction As Boolean
        Dim sData As String = ""
        strCampo = strCampo.ToUpper.Trim
        bRetFunction = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Try
            sData = cDatos.Item(strCampo)
        Catch ex As Exception
            bRetFunction = False
        End Try
        ' Missing and empty fields both give 0.
        If sData = "" Then
            Return 0
        End If
        ' Converts through Double with the current culture's number format. Text that is not
        ' numeric throws InvalidCastException to the caller.
        LeerDatoDecimal = CDec(CDbl(sData))
    End Function

    Public Function LeerDatoEntero(ByVal strCampo As String) As Integer
        Dim bRetFunction As Boolean
        Dim sData As String = ""
        strCampo = strCampo.ToUpper.Trim
        bRetFunction = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Try
            sData = cDatos.Item(strCampo)
        Catch ex As Exception
            bRetFunction = False
        End Try
        ' Missing and empty fields both give 0.
        If sData = "" Then
            Return 0
        End If
        ' CInt rounds fractional text and throws on text that is not numeric.
        LeerDatoEntero = CInt(sData)
    End Function

    Public Function LeerDatoFecha(ByVal strCampo As String) As Date
        Dim bRetFunction As Boolean
        Dim sData As String = ""
        strCampo = strCampo.ToUpper.Trim
        bRetFunction = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Try
            sData = cDatos.Item(strCampo)
        Catch ex As Exception
            bRetFunction = False
        End Try
        ' Missing or empty fields return Date's default value instead of throwing.
        If sData = "" Then
            Return Nothing
        End If
        ' Any other value must be exactly yyyyMMdd; text in another format throws FormatException.
        LeerDatoFecha = DateTime.ParseExact(sData, "yyyyMMdd", Nothing)
    End Function

    Public Function LimpiarDatos() As Boolean
        ' Drops every loaded field at once. The next CargarDato creates a new collection, and
        ' until then the LeerDato functions return their empty or zero defaults.
        cDatos = Nothing
        Return True
    End Function

End Class
