' Holds the COM-visible state of a larger partial class: license data, MySQL connection settings,
' XML file paths, last-error details, a taxpayer lookup result, fiscal printer settings and crypto
' request/response values. Most public properties only read or write a private field or an inner
' object, so they hold no logic of their own. The license properties all read oLicencia and return
' neutral defaults ("", 0 or a fixed early date) while no license is loaded. The cuit properties
' read resultadobuscarcuit in the same way. Callers must set archivolicencia before reading
' license values, assign epson before using any epson property, and set crptIndiceItem before
' reading crypto list values.
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports QRCoder
Imports System.Drawing.Imaging
Imports NorraNexGenerico
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Json
Imports System.ServiceModel
Imports System.Web.Services

<ComClass(valrolio.ClassId, valrolio.InterfaceId, valrolio.EventsId)>
Partial Public Class valrolio
    ' A GUID for the class
    Public Const ClassId As String = "87706e82-dc02-44b3-97e1-5280320d078e"

    ' A GUID for the class's interface
    Public Const InterfaceId As String = "ded4aa68-fd2d-4421-969b-aeba55a48528"

    ' A GUID for the events
    Public Const EventsId As String = "2633d2fa-b540-4937-8c22-bc3cabcf5317"

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses elsewhere in the class can receive this object's
    ''' events; registroCadena reads and writes through it, so it must be assigned before that
    ''' property is used.
    ''' </summary>
    Private WithEvents miteclado As teclado

    ''' <summary>
    ''' Friend request and response holders that other parts of the class share; nothing here reads
    ''' or assigns them.
    ''' </summary>
    Friend xApiEnvio As apienvio
    Friend xAremito As apienvioaremito
    Friend xApiRespuesta As apirespuesta
    Friend xvalroliotoken As valroliotoken

    ''' <summary>
    ''' Starts at 1 and changes only through the modo property.
    ''' </summary>
    Private imodo As Int32 = 1

    ''' <summary>
    ''' The two key parts back two properties each: claveparte1 and mdUsuario both return cparte1,
    ''' and claveparte2 and mdPassWord both return cparte2.
    ''' </summary>
    Private cparte1 As String = ""
    Private cparte2 As String = ""
    Private csqlusuario As String = ""
    Private csqlclave As String = ""

    Private iultimonumeroerror As String
    Private strUltimoMensajeError As String = ""

    Private strArchivoXMLRecibido As String = ""
    Private strArchivoXMLEnviado As String = ""
    Private strArchivoXMLError As String = ""

    ''' <summary>
    ''' Connection defaults that apply until a caller overrides them: port 3306 is the standard
    ''' MySQL port, and strmdBaseDatos names the database.
    ''' </summary>
    Private mdreader As MySqlDataReader
    Private strmdToken As String = ""
    Private strmdTokenId As String = ""
    Private imdtimeout As Int32 = 10
    Private imdctimeout As Int32 = 5
    Private strmdServidor As String = "sql.servidor.example"
    Private intmdPuerto As Integer = 3306
    Private strmdBaseDatos As String = "valrolio"
    ''' <summary>
    ''' Exposed read-only through mdContadorConexion; nothing here changes it.
    ''' </summary>
    Private intContadorConexion As Int32 = 0
    Private strmdResultado As String = ""
    Private mdConexion As MySqlConnection
    Private strmdArchivo As String

    ''' <summary>
    ''' Typed as Object, so every epson* property below is late-bound and its member names are
    ''' resolved only at run time.
    ''' </summary>
    Private xepson As Object
    Private imdvinculoresultado As Int32
    Private strmdvinculovalor1 As String
    Private strmdvinculomensaje As String
    Private strmdvinculoFolder As String

    ''' <summary>
    ''' The request object is created here, but the response is not, so the crptResuesta* properties
    ''' need criptoRespuesta to be assigned before they are read.
    ''' </summary>
    Private criptoRespuesta As xcbtcCriptoRespuesta
    Private criptoSolicitud As New xcbtcCriptoSolicitud

    ''' <summary>
    ''' Row selector for crptResuestaListaValor1 and crptResuestaListaValor2.
    ''' </summary>
    Private indiceitem As Int32

    Public Event tecladocaptura As tecladocapturaEventHandler

    ''' <summary>
    ''' Declared without an As clause, so the field is Object and holds whatever
    ''' UltimoregistroCadena assigns to it.
    ''' </summary>
    Private strUltimoRegistroCadena

    Private strarchivolicencia As String

    Private oLicencia As Factura.SClicencia

    ''' <summary>
    ''' Stays Nothing until a lookup fills it; every cuit* property checks for Nothing first.
    ''' </summary>
    Friend resultadobuscarcuit As mdbuscarCUIT = Nothing

    Friend Property epson As Object
        Get
            Return xepson
        End Get
        Set(value As Object)
            xepson = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the path also loads the license from that file.
    ''' </summary>
    Public Property archivolicencia As String
        Set(value As String)
            strarchivolicencia = value
            ' Any exception from LeerLicencia is swallowed, so setting the path never throws;
            ' callers must use the Licencia* properties to tell whether a license was loaded.
            Try

                LeerLicencia(strarchivolicencia)
            Catch ex As Exception

            End Try
        End Set
        Get
            Return strarchivolicencia
        End Get
    End Property

    Friend ReadOnly Property Licencia As Factura.SClicencia
        Get
            Return oLicencia
        End Get
    End Property

    ''' <summary>
    ''' Each Licencia* getter returns a neutral value when no license is loaded instead of raising
    ''' an error.
    ''' </summary>
    Public ReadOnly Property LicenciaCodigo As String
        Get
            If Licencia Is Nothing Then
                Return ""
            End If
            Return Licencia.Codigo
        End Get

    End Property
    Public ReadOnly Property LicenciaDatos As String
        Get
            If Licencia Is Nothing Then
                Return ""
            End If
            Return Licencia.Datos
        End Get

    End Property

    Public ReadOnly Property LicenciaFecha As Date
        Get
            If Licencia Is Nothing Then
                ' The string literal is converted to a Date and used as the "no license" date.
                Return "01/01/1900"
            End If
            Return Licencia.Fecha
        End Get

    End Property
    Public ReadOnly Property LicenciaHasta As Date
        Get
            If Licencia Is Nothing Then
                Return "01/01/1900"
            End If
            Return Licencia.Hasta
        End Get

    End Property

    ''' <summary>
    ''' Only the upper bound is checked. With Hasta = 31/12/2030, a dFecha of 31/12/2030 returns
    ''' True and 01/01/2031 returns False. Dates before Licencia.Fecha still return True, and the
    ''' result is always False when no license is loaded.
    ''' </summary>
    Public ReadOnly Property LicenciaFechaValida(ByVal dFecha As Date) As Boolean
        Get
            If Licencia IsNot Nothing Then

                If dFecha > Licencia.Hasta Then
                    Return False
                End If
                Return True
            End If
            Return False
        End Get

    End Property
    Public ReadOnly Property LicenciaValor As Int32
        Get
            If Licencia Is Nothing Then
                Return 0
            End If
            Return Licencia.valor
        End Get

    End Property
    Public ReadOnly Property strLicenciaValor As String
        Get
            If Licencia Is Nothing Then
                ' The integer 0 is converted to the string "0", so the result matches the loaded
                ' case, which also returns a numeric string.
                Return 0
            End If
            Return Licencia.valor.ToString()
        End Get

    End Property

    Public ReadOnly Property LicenciaLimite As Int32
        Get
            If Licencia Is Nothing Then
                Return 0
            End If
            Return Licencia.Limite
        End Get

    End Property
    Public ReadOnly Property LicenciaUsado As Int32
        Get
            If Licencia Is Nothing Then
                Return 0
            End If
            Return Licencia.Usado
        End Get
    End Property

    ''' <summary>
    ''' Uses the same rule as LicenciaDatosValida.
    ''' </summary>
    Public ReadOnly Property LicenciaValidaARemito As Boolean
        Get
            Return LicenciaDatosValida
        End Get
    End Property

    ''' <summary>
    ''' A license counts as valid only when its Datos text equals claveparte1 after both are
    ''' trimmed. For example, " ABC " and "ABC" match, but "abc" does not, because the comparison is
    ''' case-sensitive.
    ''' </summary>
    Public ReadOnly Property LicenciaDatosValida As Boolean
        Get
            If Not Licencia Is Nothing Then
                If LicenciaDatos.Trim() = claveparte1.Trim() Then
                    Return True
                End If
                Return False
            End If
            Return False
        End Get

    End Property

    ''' <summary>
    ''' Passes straight through to the keyboard object, so no copy is kept here; if miteclado is
    ''' Nothing, both the getter and the setter throw.
    ''' </summary>
    Public Property registroCadena() As String
        Get
            Return miteclado.registrocadena
        End Get
        Set(ByVal value As String)
            miteclado.registrocadena = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike registroCadena, this value is stored in this class and does not depend on miteclado.
    ''' </summary>
    Public Property UltimoregistroCadena() As String
        Get
            Return strUltimoRegistroCadena
        End Get
        Set(ByVal value As String)
            strUltimoRegistroCadena = value
        End Set
    End Property

    Public ReadOnly Property mdvinculoresultado As Int32
        Get
            Return imdvinculoresultado
        End Get

    End Property
    Public ReadOnly Property mdvinculomensaje As String
        Get
            Return strmdvinculomensaje
        End Get

    End Property

    Public Property mdvinculoCarpeta As String
        Set(value As String)
            strmdvinculoFolder = value
        End Set
        Get
            Return strmdvinculoFolder
        End Get
    End Property

    Public ReadOnly Property mdvinculovalor1 As String
        Get
            Return strmdvinculovalor1
        End Get

    End Property

    Public ReadOnly Property mdContadorConexion As Int32
        Get
            Return intContadorConexion
        End Get

    End Property

    Public ReadOnly Property mdResultado As String
        Get
            Return strmdResultado
        End Get

    End Property

    Public Property mdArchivo() As String
        Set(value As String)
            strmdArchivo = value
        End Set
        Get
            Return strmdArchivo

        End Get
    End Property

    Public Property mdServidor() As String
        Set(value As String)
            strmdServidor = value
        End Set
        Get
            Return strmdServidor

        End Get
    End Property
    Public Property mdTimeOut() As Int32
        Set(value As Int32)
            imdtimeout = value
        End Set
        Get
            Return imdtimeout

        End Get
    End Property
    Public Property mdcTimeOut() As Int32
        Set(value As Int32)
            imdctimeout = value
        End Set
        Get
            Return imdctimeout

        End Get
    End Property
    Public Property mdToken As String
        Set(value As String)
            strmdToken = value
        End Set
        Get
            Return strmdToken
        End Get
    End Property

    Public Property mdTokenId As String
        Set(value As String)
            strmdTokenId = value
        End Set
        Get
            Return strmdTokenId
        End Get
    End Property
    Public Property mdPuerto() As Int32
        Set(value As Int32)
            intmdPuerto = value
        End Set
        Get
            Return intmdPuerto

        End Get
    End Property
    Public Property mddatabase() As String
        Set(value As String)
            strmdBaseDatos = value
        End Set
        Get
            Return strmdBaseDatos

        End Get
    End Property
    Public Property ArchivoXMLError() As String
        Set(value As String)
            strArchivoXMLError = value
        End Set
        Get
            Return strArchivoXMLError
        End Get
    End Property
    Public Property ArchivoXMLEnviado() As String
        Set(value As String)
            strArchivoXMLEnviado = value
        End Set
        Get
            Return strArchivoXMLEnviado
        End Get
    End Property

    Public Property ArchivoXMLRecibido() As String
        Set(value As String)
            strArchivoXMLRecibido = value
        End Set
        Get
            Return strArchivoXMLRecibido
        End Get
    End Property

    ''' <summary>
    ''' Reads the FileVersion resource from the file the executing assembly was loaded from, so the
    ''' result follows that file, not any version number set in code.
    ''' </summary>
    Public ReadOnly Property revision As String
        Get
            Dim strPath As String = System.Reflection.Assembly.GetExecutingAssembly().Location
            Return System.Diagnostics.FileVersionInfo.GetVersionInfo(strPath).FileVersion


        End Get
    End Property

    Public ReadOnly Property UltimoNumeroError() As String
        Get
            Return iultimonumeroerror
        End Get
    End Property
    Public ReadOnly Property UltimoMensajeError() As String
        Get
            Return strUltimoMensajeError
        End Get
    End Property

    ''' <summary>
    ''' The cuit* getters return "" while no lookup result is held; after that they return the
    ''' result's fields as they are.
    ''' </summary>
    Public ReadOnly Property cuitNumeroError() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.numeroerror
        End Get
    End Property
    Public ReadOnly Property cuitMensajeError() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.mensajeerror
        End Get
    End Property
    Public ReadOnly Property cuitCUIT() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.cuit
        End Get
    End Property
    Public ReadOnly Property cuitDenominacion() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.denominacion
        End Get
    End Property
    Public ReadOnly Property cuitGanancia() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.ganancia
        End Get
    End Property
    Public ReadOnly Property cuitIVA() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.iva
        End Get
    End Property
    Public ReadOnly Property cuitMonotributo() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.monotributo
        End Get
    End Property
    Public ReadOnly Property cuitActividad() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.actividad
        End Get
    End Property


    Public ReadOnly Property cuitSoc() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.soc
        End Get
    End Property

    Public ReadOnly Property cuitFecha() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.fecha
        End Get
    End Property

    Public ReadOnly Property cuitEmpleador() As String
        Get
            If resultadobuscarcuit Is Nothing Then
                Return ""
            End If
            Return resultadobuscarcuit.empleador
        End Get
    End Property

    ''' <summary>
    ''' Late-bound pass-throughs: each get and set goes straight to the object assigned to epson, so
    ''' values are not cached here. They fail at run time if epson is Nothing or does not expose the
    ''' named member.
    ''' </summary>
    Public Property epsonCommPort() As Int32
        Set(value As Int32)
            epson.commPort = value
        End Set
        Get
            Return epson.commPort
        End Get
    End Property

    Public Property epsonExtraFieldCount() As Int32
        Set(value As Int32)
            epson.ExtraFieldsCount = value
        End Set
        Get
            Return epson.ExtraFieldsCount
        End Get
    End Property

    Public Property epsonbaudRate() As Int32
        Set(value As Int32)
            epson.baudRate = value
        End Set
        Get
            Return epson.baudRate

        End Get
    End Property

    Public Property epsonprotocoltype() As Int32
        Set(value As Int32)
            epson.protocoltype = value
        End Set
        Get
            Return epson.protocoltype

        End Get
    End Property

    Public Property epsonReturnCode() As Int32
        Set(value As Int32)
            epson.ReturnCode = value
        End Set
        Get
            Return epson.ReturnCode

        End Get
    End Property

    Public Property epsonprinterstatus() As Int32
        Set(value As Int32)
            epson.printerstatus = value
        End Set
        Get
            Return epson.printerstatus

        End Get
    End Property

    Public Property epsonstate() As Int32
        Set(value As Int32)
            epson.state = value
        End Set
        Get
            Return epson.state

        End Get
    End Property

    Public Property epsonfiscalstatus() As Int32
        Set(value As Int32)
            epson.fiscalstatus = value
        End Set
        Get
            Return epson.fiscalstatus

        End Get
    End Property

    Public Property modo() As Int32
        Set(value As Int32)
            imodo = value
        End Set
        Get
            Return imodo

        End Get
    End Property

    ''' <summary>
    ''' Return the values in csqlusuario and csqlclave, which start empty.
    ''' </summary>
    Public ReadOnly Property sqlusuario() As String
        Get
            Return csqlusuario

        End Get

    End Property
    Public ReadOnly Property sqlclave() As String
        Get
            Return csqlclave

        End Get

    End Property

    ''' <summary>
    ''' Return the stored key parts; LicenciaDatosValida compares the license data against
    ''' claveparte1.
    ''' </summary>
    Public ReadOnly Property claveparte1() As String
        Get
            Return cparte1

        End Get

    End Property

    Public ReadOnly Property claveparte2() As String
        Get

            Return cparte2

        End Get

    End Property

    Public ReadOnly Property mdUsuario() As String
        Get
            Return cparte1

        End Get

    End Property
    Public ReadOnly Property mdPassWord() As String
        Get
            Return cparte2
        End Get

    End Property

    ''' <summary>
    ''' The crypto setters trim and upper-case the text before storing it in criptoSolicitud, so "
    ''' btc " is stored as "BTC"; passing Nothing throws when Trim is called.
    ''' </summary>
    Public Property crptProveedor() As String
        Set(value As String)
            criptoSolicitud.proveedor = value.Trim().ToUpper()
        End Set
        Get
            Return criptoSolicitud.proveedor
        End Get
    End Property

    Public Property crptOperacion() As String
        Set(value As String)
            criptoSolicitud.operacion = value.Trim().ToUpper()
        End Set
        Get
            Return criptoSolicitud.operacion
        End Get
    End Property

    Public Property crptCodigo() As String
        Set(value As String)
            criptoSolicitud.codigocripto = value.Trim().ToUpper()
        End Set
        Get
            Return criptoSolicitud.codigocripto
        End Get
    End Property

    Public Property crptreferenciacripto() As String
        Set(value As String)
            criptoSolicitud.referenciacripto = value.Trim().ToUpper()
        End Set
        Get
            Return criptoSolicitud.referenciacripto
        End Get
    End Property

    ''' <summary>
    ''' Kept in this class rather than in criptoSolicitud; it only chooses which response row the
    ''' list getters read.
    ''' </summary>
    Public Property crptIndiceItem As Int32
        Set(value As Int32)
            indiceitem = value
        End Set
        Get
            Return indiceitem
        End Get
    End Property

    ''' <summary>
    ''' Stored as given, with no trimming or range check.
    ''' </summary>
    Public Property crptVersion As Int32
        Set(value As Int32)
            criptoSolicitud.version = value
        End Set
        Get
            Return criptoSolicitud.version
        End Get
    End Property

    ''' <summary>
    ''' The response getters read criptoRespuesta directly, so they throw until a response object
    ''' has been assigned.
    ''' </summary>
    Public ReadOnly Property crptResuestaValor As String
        Get
            Return criptoRespuesta.valor
        End Get
    End Property

    Public ReadOnly Property crptResuestaResultado As Boolean
        Get
            Return criptoRespuesta.resulado
        End Get
    End Property
    Public ReadOnly Property crptResuestaListaCantidad As Int32
        Get
            Return criptoRespuesta.listacantidad
        End Get
    End Property
    ''' <summary>
    ''' Reads column 0 of the row chosen by crptIndiceItem, and crptResuestaListaValor2 reads column
    ''' 1 of the same row. An index outside the array's bounds throws, so set crptIndiceItem to a
    ''' row that exists, typically checked against crptResuestaListaCantidad.
    ''' </summary>
    Public ReadOnly Property crptResuestaListaValor1() As String
        Get
            Return criptoRespuesta.lista(crptIndiceItem, 0)
        End Get
    End Property
    Public ReadOnly Property crptResuestaListaValor2() As String
        Get
            Return criptoRespuesta.lista(crptIndiceItem, 1)
        End Get
    End Property

End Class
