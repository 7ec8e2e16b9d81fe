Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports WSAFIPFE.InteropFacturaElectronica
Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports WSAFIPFE.afipTest
Imports WSAFIPFE.lpgAFIP
Imports WSAFIPFE.lpgAFIPTest
Imports WSAFIPFE.FE
Imports WSAFIPFE.xAFIP
Imports WSAFIPFE.lumAFIPTest
Imports WSAFIPFE.lumAFIP
Imports WSAFIPFE.lspAFIPTest
Imports WSAFIPFE.lspAFIP
Imports WSAFIPFE.turismoTest
Imports WSAFIPFE.turismo
Imports WSAFIPFE.afipFEC
Imports WSAFIPFEC.sri
Imports WSAFIPFEC.sriTest
Imports WSAFIPFEC.CPETest
Imports WSAFIPFEC.CPE
Imports WSAFIPFEC.CPE2
Imports WSAFIPFEC.CPE2TEST


<ComClass(Factura.ClassId, Factura.InterfaceId, Factura.EventsId)>
Partial Public Class Factura

    ''' <summary>
    ''' These three GUIDs are what the ComClass attribute registers for the class, its default
    ''' interface and its event interface. COM clients bind to them, so changing any of them breaks
    ''' callers that are already registered.
    ''' </summary>
    Public Const ClassId As String = "2400ac12-61ad-4999-89c8-c45fe0e9e447"
    ''' <summary>
    ''' InterfaceId identifies the default interface that the ComClass attribute builds from the
    ''' Public members of Factura. Friend and Private members are left off that interface, and that
    ''' covers all the other declarations shown in this class. They can therefore be renamed or
    ''' retyped without changing what COM callers bind to.
    ''' </summary>
    Public Const InterfaceId As String = "e0427e75-8757-422f-a419-12b10c49adcb"
    ''' <summary>
    ''' EventsId is the GUID of the event source interface that COM event sinks connect to. Like the
    ''' other two, it is a Public Const, so its value is compiled into any assembly that references
    ''' it. A changed value reaches such an assembly only after that assembly is rebuilt.
    ''' </summary>
    Public Const EventsId As String = "300fa6e9-0a6a-4bbc-bf1a-5a425db36654"

    ''' <summary>
    ''' The Test endpoints use the homologation login host, and the production ones below use the
    ''' live host. Most services share the same LoginCms endpoint and differ only in the service
    ''' name sent with it.
    ''' </summary>
    Friend Const DireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' This entry and the others like it are Friend constants. Code in the same assembly can read
    ''' them, but COM clients and other assemblies cannot, so a test host changes only by editing
    ''' these lines and rebuilding. Each one repeats the full address instead of deriving it from
    ''' DireccionServicioTest, so moving the host means editing every line that carries it.
    ''' </summary>
    Friend Const f1DireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p1DireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p5DireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p13DireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' In test mode the p1, p5, p13 and p4 entries resolve to this same login address. Only their
    ''' matching NombreServicio constants tell the padron requests apart, so giving two of them the
    ''' same name makes their requests identical.
    ''' </summary>
    Friend Const p4DireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' Unlike most Test entries, this one points at the service's own WSDL rather than at the
    ''' LoginCms login endpoint.
    ''' </summary>
    Friend Const ccDireccionServicioTest As String = "https://wswhomo.afip.gov.ar/WSCDC/service.asmx?wsdl"
    ''' <summary>
    ''' The b, x, m and d test entries also hold the shared login address. As with the padron
    ''' entries, the service name sent with the request is the only thing that separates them here.
    ''' </summary>
    Friend Const bDireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const xDireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const mDireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const dDireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' These two Test entries also point at the service WSDL directly, not at the login endpoint.
    ''' </summary>
    Friend Const oDireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wsoncca/services/ServiciosONCCA?wsdl"
    ''' <summary>
    ''' The g test entry and the g1, g2 and g4 entries below all point at different WSDL addresses
    ''' of the CTG service. Each address is a complete string, so a version change means replacing
    ''' the whole text, not just a suffix.
    ''' </summary>
    Friend Const gDireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService?wsdl"
    ''' <summary>
    ''' g1DireccionServicioTest and lptDireccionServicioTest hold exactly the same text. In test
    ''' mode, code that uses either constant reaches the same service address.
    ''' </summary>
    Friend Const g1DireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v1.1?wsdl"
    ''' <summary>
    ''' The remito entries are plain submission pages of the provincial authority, not WSDL or
    ''' LoginCms addresses. Test and production differ only by host.
    ''' </summary>
    Friend Const rtDireccionServicioTest As String = "https://cot.test.arba.gov.ar/TransporteBienes/SeguridadCliente/presentarRemitos.do"
    ''' <summary>
    ''' In test mode every CTG entry is a service WSDL address. In production, g, g1, g2 and g4 all
    ''' use the LoginCms address together with the shared value "wsctg". The test and production
    ''' constants for one prefix are therefore not the same kind of address, and code that builds a
    ''' request from one cannot assume the other has the same shape.
    ''' </summary>
    Friend Const g2DireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v3.0?wsdl"
    Friend Const g4DireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v4.0??wsdl"
    Friend Const lptDireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v1.1?wsdl"
    Friend Const ocDireccionServicioTest As String = "https://fwshomo.afip.gov.ar/wscoc/COCService?wsdl"
    ''' <summary>
    ''' The an address uses a numeric host with an explicit port rather than a domain name. Its
    ''' production counterpart, anDireccionServicio, holds exactly the same text, so switching
    ''' between test and production does not change where an requests go.
    ''' </summary>
    Friend Const anDireccionServicioTest As String = "https://186.153.145.2:9050/trazamed.WebService?wsdl"
    Friend Const sDireccionServicioTest As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' This is the production counterpart of sDireccionServicioTest. It pairs with sNombreServicio.
    ''' </summary>
    Friend Const sDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' Service names are kept once and used for both test and production. No separate test names
    ''' exist, so a rename here affects both modes.
    ''' </summary>
    Friend Const sNombreServicio As String = "wsseg"
    ''' <summary>
    ''' Each NombreServicio value is sent next to a login address and must match the service
    ''' identifier the remote side expects. A wrong value here still reaches a valid address and
    ''' fails only at login. Renaming the constant is safe, but changing its text changes what is
    ''' requested.
    ''' </summary>
    Friend Const f1NombreServicio As String = "wsfe"
    Friend Const p1NombreServicio As String = "ws_sr_padron_a10"
    Friend Const p5NombreServicio As String = "ws_sr_padron_a5"
    ''' <summary>
    ''' p55NombreServicio sits between p5 and p13 but is an independent constant. It is matched by
    ''' the strp55Servicio field declared with the p5 address fields, not by an address constant of
    ''' its own.
    ''' </summary>
    Friend Const p55NombreServicio As String = "ws_sr_constancia_inscripcion"
    Friend Const p13NombreServicio As String = "ws_sr_padron_a13"
    Friend Const p100NombreServicio As String = "ws_sr_padron_a100"
    Friend Const p4NombreServicio As String = "ws_sr_padron_a4"
    Friend Const ccNombreServicio As String = "wscdc"
    Friend Const fxNombreServicio As String = "wsmtxca"
    Friend Const rtNombreServio As String = "arba"
    ''' <summary>
    ''' Most production addresses in this block repeat the same live LoginCms text for one service
    ''' after another. Only the an and rt entries use their own hosts, in both test and production.
    ''' </summary>
    Friend Const xDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const f1DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p1DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' p100 shares the production login address with the other padron entries. Only
    ''' p100NombreServicio distinguishes its ticket request from theirs.
    ''' </summary>
    Friend Const p100DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p5DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p13DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const p4DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const pDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' fx and m use the same production login address. fxNombreServicio and mNombreServicio are
    ''' different strings, though, so each asks for its own ticket, and those tickets are kept in
    ''' the separate fx and m ticket field groups.
    ''' </summary>
    Friend Const fxDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const mDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const mNombreServicio As String = "mtxca"
    Friend Const xNombreServicio As String = "wsfex"
    ''' <summary>
    ''' wsfex1 is a second name next to wsfex. Both map to the same login endpoint, so a ticket for
    ''' one is not interchangeable with the other only because the name differs.
    ''' </summary>
    Friend Const xNombreServicio1 As String = "wsfex1"
    Friend Const dDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const dNombreServicio As String = "wDigDepFiel"
    Friend Const oNombreServicio As String = "wsoncca"
    ''' <summary>
    ''' Unlike the neighbouring names, this value is written in upper case. String equality in .NET
    ''' is case-sensitive by default, so any code that compares a name with it must use the same
    ''' case.
    ''' </summary>
    Friend Const ocNombreServicio As String = "WSCOC"
    Friend Const anDireccionServicio As String = "https://186.153.145.2:9050/trazamed.WebService?wsdl"
    Friend Const gDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const gNombreServicio As String = "wsctg"
    Friend Const rtDireccionServicio As String = "https://cot.arba.gov.ar/TransporteBienes/SeguridadCliente/presentarRemitos.do"
    Friend Const g1DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const g2DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const g4DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    ''' <summary>
    ''' The production addresses for lpg, lum, lsp, t, rc, fec, rh, ra, sri, cpe and cpe2 are all
    ''' the same LoginCms text, each paired with its own NombreServicio constant. None is derived
    ''' from another, so moving the production login host means editing each of these lines.
    ''' </summary>
    Friend Const lpgDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const lumDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const lspDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const tDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const rcDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const fecDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const rhDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const raDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const sriDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const cpeDireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const cpe2DireccionServicio As String = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
    Friend Const fecNombreServicio As String = "wsfecred"
    ''' <summary>
    ''' g1, g2 and g4 all send the same name as gNombreServicio. The CTG variants differ only by the
    ''' endpoint they use, not by the service name.
    ''' </summary>
    Friend Const g1NombreServicio As String = "wsctg"
    Friend Const g2NombreServicio As String = "wsctg"
    Friend Const g4NombreServicio As String = "wsctg"
    Friend Const rhNombreServicio As String = "wsremharina"
    Friend Const raNombreServicio As String = "wsremazucar"
    Friend Const sriNombreServicio As String = "sire-ws"
    ''' <summary>
    ''' cpe and cpe2 share one service name. They are told apart only by their endpoint and by the
    ''' proxy namespace of their fields.
    ''' </summary>
    Friend Const cpeNombreServicio As String = "wscpe"
    Friend Const cpe2NombreServicio As String = "wscpe"
    Friend Const lpgNombreServicio As String = "wslpg"
    Friend Const lumNombreServicio As String = "wslum"
    Friend Const lspNombreServicio As String = "wslsp"
    Friend Const tNombreServicio As String = "wsct"
    Friend Const rcNombreServicio As String = "wsremcarne"

    ''' <summary>
    ''' Each permission is a single power-of-two bit, from 2 (2^1) up to 2^30. Any combination of
    ''' distinct bits therefore fits in one Integer without carries. The values are not declared in
    ''' ascending order (64 follows 128), so check every existing value before picking a bit for a
    ''' new one.
    ''' </summary>
    Friend Const PermisoWSFE As Integer = 2
    ''' <summary>
    ''' Flags combine with Or and are tested with And. A licence value of 2 Or 4 Or 32 equals 38. It
    ''' includes PermisoWSBFE because 38 And 4 = 4, and it lacks PermisoWSSEG because 38 And 8 = 0.
    ''' </summary>
    Friend Const PermisoWSBFE As Integer = 4
    Friend Const PermisoWSSEG As Integer = 8
    Friend Const PermisoWSFELote As Integer = 16
    ''' <summary>
    ''' Test a flag against zero or against the flag itself, never against True. With 38 as the
    ''' value, (38 And 32) &lt;&gt; 0 is True, but (38 And 32) = True is False, because True
    ''' converts to -1 as an Integer and 32 is not -1.
    ''' </summary>
    Friend Const PermisoWSFEX As Integer = 32
    Friend Const PermisoWSONCCA As Integer = 128
    Friend Const PermisoWSCTG As Integer = 64
    Friend Const PermisoDigDepFiel As Integer = 256
    Friend Const PermisoWSMTXCAcae As Integer = 512
    Friend Const PermisoWSMTXCAcaea As Integer = 1024
    Friend Const PermisoWSFEv1cae As Integer = 2048
    Friend Const PermisoWSFEv1caea As Integer = 4096
    ''' <summary>
    ''' 8192 is 2^13. The separate PermisoWSCTG bit holds 64, so a licence may carry either CTG flag
    ''' without the other, and each must be tested on its own.
    ''' </summary>
    Friend Const PermisoWSCTGv1 As Integer = 8192
    Friend Const PermisoWSCOC As Integer = 16384
    Friend Const PermisoANMAT As Integer = 32768
    ''' <summary>
    ''' PermisoWSLPG, PermisoWSLPGcg and PermisoWSLPGlsg are three independent bits: 2^16, 2^17 and
    ''' 2^18. Holding one says nothing about the other two, so a value of 65536 alone has the lpg
    ''' bit but neither the cg nor the lsg bit.
    ''' </summary>
    Friend Const PermisoWSLPG As Integer = 65536
    Friend Const PermisoWSLPGcg As Integer = 131072
    Friend Const PermisoWSLPGlsg As Integer = 262144
    Friend Const PermisoWSLUM As Integer = 524288
    Friend Const PermisoWSLSP As Integer = 1048576
    ''' <summary>
    ''' A single bit, 2^21, stands for the padron group as a whole. None of these values separates
    ''' p1, p5, p13, p100 or p4, so a licence that has this bit has it for all of them alike.
    ''' </summary>
    Friend Const PermisoPadron As Integer = 2097152
    Friend Const PermisoT As Integer = 4194304
    Friend Const PermisoRC As Integer = 8388608
    Friend Const PermisoARBA As Integer = 64
    ''' <summary>
    ''' PermisoFEC (2^24) and PermisoFEC2 (2^25) are two bits, while fecNombreServicio is one name.
    ''' Licence bits and service names are not matched one to one.
    ''' </summary>
    Friend Const PermisoFEC As Integer = 16777216
    Friend Const PermisoFEC2 As Integer = 33554432
    Friend Const PermisoRH As Integer = 67108864
    Friend Const PermisoRA As Integer = 134217728
    Friend Const Permiso2020 As Integer = 268435456
    ''' <summary>
    ''' Adding every single-bit value from 2^1 to 2^30 gives 2^31 - 2 = 2147483646, which is still
    ''' below Integer.MaxValue. Or-ing all the distinct flags above into one Integer therefore
    ''' cannot overflow.
    ''' </summary>
    Friend Const PermisoSRI As Integer = 536870912
    ''' <summary>
    ''' 1073741824 is 2^30, the highest single bit a positive Integer can hold. Doubling it gives
    ''' 2147483648, which is larger than Integer.MaxValue (2147483647), so a further flag would need
    ''' a Long.
    ''' </summary>
    Friend Const PermisoCPE As Integer = 1073741824
    Friend Const PermisoCPE2 As Integer = 1073741824

    ''' <summary>
    ''' Both licence objects are reference fields that start as Nothing. Calling any member on them
    ''' before they are assigned throws NullReferenceException.
    ''' </summary>
    Private oLicencia As SClicencia
    Private oLicenciaJava As SCLicenciaJava
    ''' <summary>
    ''' With the default comparer, Dictionary keys are compared case-sensitively. Add throws
    ''' ArgumentException on a duplicate key, while assigning through the indexer overwrites the
    ''' value.
    ''' </summary>
    Private oLicenciaDiccionario As Dictionary(Of String, String)

    ''' <summary>
    ''' The proxy user, password, domain and host all start as Nothing. Calling Trim or Length on
    ''' one of them before it is assigned throws, so String.IsNullOrEmpty is the check that handles
    ''' the unset case.
    ''' </summary>
    Private strProxyUserName As String
    Private strProxyUserPassword As String
    Private strProxyDomain As String
    Private strProxyHost As String
    ''' <summary>
    ''' Despite the str prefix this holds a number. Text assigned to it must convert to an Integer.
    ''' </summary>
    Private strProxyPort As Integer

    ''' <summary>
    ''' Received, sent and error XML paths are kept in separate fields, so each kind of output can
    ''' be directed to its own file. The type does not check that a path exists or is writable.
    ''' </summary>
    Private strArchivoXMLRecibido As String
    Private strArchivoXMLEnviado As String
    Private strArchivoXMLError As String
    Private strArchivoQRError As String
    Private iqrversion As Integer
    Private strArchivoError As String
    Private bArchivoXMLNativo As Boolean

    ''' <summary>
    ''' The event code and message come in pairs per service: B here, x below, and s further down.
    ''' The code starts at 0 and the message as Nothing, so a zero code by itself does not show
    ''' whether an event was ever stored.
    ''' </summary>
    Private iBEventCode As Integer
    Private strBEventMsg As String
    Private ixEventCode As Integer
    Private strxEventMsg As String

    Private ibRespuestaId As Long
    Private strbRespuestaCAE As String
    Private strbRespuestafch_venc_cae As String
    Private strbRespuestaFch_cbte As String
    Private strbRespuestaResultado As String
    Private strbRespuestaReProceso As String
    Private strbRespuestaObs As String
    Private strbRespuestaCUIT As String
    ''' <summary>
    ''' The b reply keeps the voucher number as an Integer, while ixRespuestaCbte_numero in the x
    ''' group is a Long. A number above 2147483647 fits the x field but overflows when assigned to
    ''' this one.
    ''' </summary>
    Private ibRespuestaCbte_numero As Integer
    Private iPaso As Integer

    Private isRespuestaId As Long
    Private strsRespuestaCAE As String
    Private strsRespuestaFch_cbte As String
    Private strsRespuestaResultado As String
    Private strsRespuestaReProceso As String
    Private strsRespuestaObs As String
    Private strsRespuestaCUIT As String
    Private strsRespuestafch_venc_cae As String
    Private isRespuestaCbte_numero As Integer

    Private ixRespuestaId As Long
    ''' <summary>
    ''' Declared Long, not String, so the response CUIT is kept as a number. Any leading zeros are
    ''' lost when it is formatted back to text.
    ''' </summary>
    Private strxRespuestaCuit As Long
    ''' <summary>
    ''' In the x group the CAE is a String, whereas lfxRespuestaCAE in the fx group is a Long.
    ''' Moving a value from this field to that one needs a numeric conversion, and a value with
    ''' non-digit text will fail it.
    ''' </summary>
    Private strxRespuestaCAE As String
    Private strxRespuestaFch_vence_cae As String
    Private strxRespuestaFch_cbte As String
    Private strxRespuestaFch_cbte_cae As String
    Private strxRespuestaResultado As String
    Private strxRespuestaReproceso As String
    Private strxRespuestaMotivos_obs As String
    Private ixRespuestaCbte_numero As Long
    Private ixRespuestaTipo_cbte As Integer
    Private ixRespuestaPunto_vta As Integer

    ''' <summary>
    ''' Declared Integer despite the str prefix. The error code is numeric, and the message is in
    ''' strdRespuestaDescError.
    ''' </summary>
    Private strdRespuestaCodError As Integer
    Private strdRespuestaDescError As String

    ''' <summary>
    ''' QR settings exist three times over: the ib-prefixed set here for b, the ifx-prefixed set for
    ''' fx, and the plain iqr set further down. Each set is separate, so filling one leaves the
    ''' other two at 0.
    ''' </summary>
    Private strbQRArchivo As String
    Private ibqrresolucion As Integer
    Private ibqrformato As Integer
    Private ibqrtolerancia As Integer

    ''' <summary>
    ''' The b request data are ordinary instance fields that persist between calls. A value set for
    ''' one voucher is still there for the next until it is overwritten, so each field that varies
    ''' must be assigned again before every request.
    ''' </summary>
    Private iBtipo_doc As Integer
    ''' <summary>
    ''' Document numbers are Long, so a value of 20123456789, for example, is held without overflow.
    ''' The same value would exceed Integer.MaxValue (2147483647).
    ''' </summary>
    Private lbnro_doc As Long
    Private ibCondicionIvaReceptor As Integer
    Private ibtipo_cbte As Integer
    Private ibZona As Integer
    Private ibpunto_vta As Integer
    Private ibCbte_numero As Integer
    Private ibcteasociadoitemcantidad As Integer
    ''' <summary>
    ''' Amounts are Double, so decimal fractions are approximate. For example, 0.1 + 0.2 gives
    ''' 0.30000000000000004. Round to the needed decimals before comparing a total with the sum of
    ''' its parts.
    ''' </summary>
    Private ibimp_total As Double
    ''' <summary>
    ''' Each service keeps its own version field: b, rc, cpe, x, p1, lpg, lsp and t here, and g1
    ''' below. All start at 0, so code that branches on a version sees 0 until one is assigned.
    ''' </summary>
    Private ibVersion As Integer
    Private ircVersion As Integer
    Private icpeVersion As Integer
    Private ixVersion As Integer
    Private ip1version As Integer
    Private ilpgVersion As Integer
    Private ilspVersion As Integer
    Private itVersion As Integer
    ''' <summary>
    ''' Despite the i prefix, ilpgPDF, ilumPDF and ilspPDF are Strings, and they start as Nothing.
    ''' </summary>
    Private ilpgPDF As String
    Private ilumPDF As String
    Private ilspPDF As String
    Private ig1Version As Integer
    Private ibimp_total_conc As Double
    Private ibimp_neto As Double
    Private ibimpto_liq As Double
    Private ibimpto_liq_rni As Double
    Private ibimp_op_ex As Double
    Private ibImp_perc As Double
    Private ibImp_perc_mun As Double
    Private ibimp_iibb As Double
    Private ibImp_internos As Double
    Private ibImp_moneda_id As String
    Private strbCanMisMonExt As String
    ''' <summary>
    ''' The currency id is text and its rate is a Double. A rate left at its default of 0 turns any
    ''' amount multiplied by it into 0, for example 1500 * 0 = 0, so the rate must be set before it
    ''' is used.
    ''' </summary>
    Private ibImp_moneda_ctz As Double
    Private strbFecha_cbte As String
    Private strbFecha_vto_pago As String
    Private strbFecha_cbte_orig As String
    Private strBFecha_cbte_cae As String
    Private strbFecha_cae As String

    ''' <summary>
    ''' The s request group has its own copy of every amount and identifier. Setting a b value such
    ''' as ibimp_total has no effect on isimp_total, and the reverse holds too.
    ''' </summary>
    Private istipo_doc As Integer
    Private lsnro_doc As Long
    Private istipo_cbte As Integer
    Private ispunto_vta As Integer
    Private isCbte_numero As Integer
    Private isimp_total As Double
    Private isimp_total_conc As Double
    Private isimp_neto As Double
    Private isimpto_liq As Double
    Private isimpto_liq_rni As Double
    Private isimp_op_ex As Double
    Private isImp_perc As Double
    Private isImp_perc_mun As Double
    Private isimp_iibb As Double
    Private isImp_internos As Double
    Private isImp_moneda_id As String
    Private isImp_moneda_ctz As Double
    Private isImp_otrib_prov As Double
    Private strsFecha_cbte As String
    Private strsFecha_cbte_orig As String
    Private strsFecha_cbte_cae As String
    Private strsFecha_cae As String

    Private strxFecha_cbte As String
    Private strxFecha_pago As String
    Private strxFecha_cbte_cae As String
    Private ixTipo_cbte As Integer
    Private ixPunto_venta As Integer
    ''' <summary>
    ''' The x voucher number is a Long, unlike ibCbte_numero and isCbte_numero, which are Integers.
    ''' A value copied from this field into one of those overflows once it exceeds 2147483647.
    ''' </summary>
    Private ixCbte_nro As Long
    Private ixTipo_expo As Integer
    Private strxPermiso_existente As String
    Private ixDst_cmp As Integer
    Private strxCliente As String
    ''' <summary>
    ''' The client country CUIT is held as a Long, so any leading zeros in a typed-in value are
    ''' dropped on conversion. The value "0123" becomes 123.
    ''' </summary>
    Private ixCuit_pais_cliente As Long
    Private strxDomicilio_cliente As String
    Private strxId_impositivo As String
    Private strxMoneda_Id As String
    Private strxCanMisMonExt As String
    Private ixMoneda_ctz As Double
    Private strxObs_comerciales As String
    ''' <summary>
    ''' ixImp_total is a Double like the other amounts. Rounding to the needed decimals before
    ''' comparing it with a sum of item amounts avoids false mismatches, for example between 0.1 +
    ''' 0.2 and 0.3.
    ''' </summary>
    Private ixImp_total As Double
    Private strxObs As String
    Private strxForma_pago As String
    Private strxIncoterms As String
    Private strxIncoterm_ds As String
    Private strxIdioma_cbte As String

    ''' <summary>
    ''' The d request fields are all Strings, including the CUIT fields, so they keep leading zeros
    ''' and formatting exactly as assigned. idCantidadTotal and idFamiliaItemCantidad are the only
    ''' numeric fields in this group.
    ''' </summary>
    Private strdRol As String
    Private strdTipoAgente As String
    Private strdNroLegajo As String
    Private strdCuitDeclarante As String
    Private strdCuitPSad As String
    Private strdCuitIE As String
    Private strdCuitATA As String
    Private strdCodigo As String
    Private strdURL As String
    Private strdTicket As String
    Private strdHashing As String
    Private idCantidadTotal As Integer
    Private idFamiliaItemCantidad As Integer
    ''' <summary>
    ''' Declared Date despite the str prefix. Until assigned it holds Date.MinValue (year 1).
    ''' </summary>
    Private strdFechaHoraAcept As Date

    Private giCTGCantHoras As Integer
    Private gstrCTGCodigoCosecha As String
    Private gstrCTGCodigoEspecie As String
    ''' <summary>
    ''' Despite the gi prefix, both locality codes are Long rather than Integer. giCTGCantHoras and
    ''' giCTGkmRecorridos are the Integer fields in this group.
    ''' </summary>
    Private giCTGcodigoLocalidadDestino As Long
    Private giCTGcodigoLocalidadOrigen As Long
    ''' <summary>
    ''' The CTG CUIT fields are Long, so a CUIT held as text elsewhere, such as in strgCuit, has to
    ''' be converted before it is assigned. Text that is not purely numeric makes that conversion
    ''' throw.
    ''' </summary>
    Private glCTGCUITDestinatario As Long
    Private glCTGCUITDestino As Long
    Private glCTGCUITRemitenteComercial As Long
    Private glCTGCUITTransportista As Long
    Private glCTGCUITChofer As Long
    Private gstrConsumoPropio As String
    Private glCTGNumeroCartaPorte As Long
    Private gstrCTGPatenteVehiculo As String
    Private gstrCTGremitenteComercialComoCanjeador As String
    Private gstrCTGremitenteComercialcomoProductor As String
    ''' <summary>
    ''' Weights are whole numbers in Long. A Double assigned with CLng loses its fraction, and on a
    ''' .5 tie it rounds to the even neighbour: 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private glCTGpesoNetoCarga As Long
    Private g1CTGTurno As String
    Private g1CTGpatenteopcionaluno As String
    Private g1ctgpatenteopcionaldos As String
    Private glCTGCantKilosCartaPorte As Long
    Private glCTGCUITRepresentado As Long
    Private glCTGCUITcorredor As Long
    Private glCTGEstablecimiento As Long
    Private glCTG As Long
    Private glCTGCodigoOperacion As Long
    ''' <summary>
    ''' The range bounds are Strings, so comparing them with &lt; or &gt; orders them as text. That
    ''' matches date order only when both values use the same fixed-width, year-first layout.
    ''' </summary>
    Private gstrCTGFechaDesde As String
    Private gstrCTGFechaHasta As String
    Private glCTGCUITSolicitante As Long
    Private giCTGkmRecorridos As Integer
    Private glRespuestaNumeroCartaPorte As Long
    Private glRespuestaNumeroCTG As Long
    Private glRespuestaCodigoTransaccion As Long
    Private gstrRespuestaObservaciones As String
    ''' <summary>
    ''' Here the error code is a String, while strdRespuestaCodError is an Integer. Code that
    ''' compares error codes across services must convert one side first.
    ''' </summary>
    Private gstrErrorMensaje As String
    Private gstrErrorCodigo As String
    Private g1strRespuestaCTGObservacion As String
    ''' <summary>
    ''' The reference tariff is a Double, whereas the other g1 reply values are Longs or Strings, so
    ''' it is the one g1 reply value that can carry a fraction.
    ''' </summary>
    Private g1nRespuestaCTGtarifaReferencia As Double

    'Para wsctg1

    Private g1lRespuestaCTGCartaPorte As Long
    Private g1lRespuestaCTG As Long
    Private g1lRespuestaCTGCodigoOperacion As Long
    Private g1strRespuestaCTGFechaEmision As String
    Private g1strRespuestaCTGVigenciaDesde As String
    Private g1strRespuestaCTGFecha As String
    Private g1strRespuestaCTGVigenciaHasta As String
    Private g1strRespuestaCTGReferencia As String

    ''' <summary>
    ''' The ItemCantidad counters are plain fields. Nothing here ties them to the length of the
    ''' matching array, so both must be updated together.
    ''' </summary>
    Private g1iRespuestaCTGControlItemCantidad As Integer
    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until ReDim runs. UBound or Length on
    ''' them throws before then.
    ''' </summary>
    Private ag1RespuestaCTGControles() As g1CTGControl
    ''' <summary>
    ''' With 0-based arrays, n items need an upper bound of n - 1, so three errors mean ReDim
    ''' ag1RespuestaCTGErrores(2). A count of 0 leaves the array Nothing unless it is sized with
    ''' ReDim ag1RespuestaCTGErrores(-1), which creates an empty array whose Length is 0.
    ''' </summary>
    Private g1iRespuestaCTGErrorItemCantidad As Integer
    Private ag1RespuestaCTGErrores() As g1CTGErrores

    'g1cc
    Private g1ccNoEspecificar As Collection

    ''' <summary>
    ''' Each service keeps its own ticket group: CUIT, token, sign, a valid flag, and the issue and
    ''' expiry times. The groups are separate fields, so a ticket loaded for one service is never
    ''' visible to another.
    ''' </summary>
    Private strBCuit As String
    Private strBToken As String
    Private strBSign As String
    ''' <summary>
    ''' Booleans start False, so every service begins with no valid ticket.
    ''' </summary>
    Private bbTicketValido As Boolean
    ''' <summary>
    ''' Unassigned Date fields hold Date.MinValue. An expiry never set compares earlier than any
    ''' real time, so a check of "now before expiry" fails until a ticket is stored.
    ''' </summary>
    Private tbTicketHora As Date
    ''' <summary>
    ''' Date comparisons include the time of day. An expiry at 22:00 is later than 21:59 on the same
    ''' day. A value holding only a day has its time at 00:00, so it is earlier than any moment
    ''' after midnight that day.
    ''' </summary>
    Private tbTicketHoraVencimiento As Date

    ''' <summary>
    ''' Here the CUIT is kept as text, while the x reply field strxRespuestaCuit is a Long. A value
    ''' moving between the two must be converted, and leading zeros do not survive the trip to Long.
    ''' </summary>
    Private strXCuit As String
    Private strXToken As String
    Private strXSign As String
    Private bxTicketValido As Boolean
    Private txTicketHora As Date
    Private txTicketHoraVencimiento As Date

    Private strf1Cuit As String
    Private strf1Token As String
    Private strf1Sign As String
    Private bf1TicketValido As Boolean
    Private tf1TicketHora As Date
    Private tf1TicketHoraVencimiento As Date

    Private strp1Cuit As String
    Private strp1Token As String
    Private strp1Sign As String
    Private bp1TicketValido As Boolean
    Private tp1TicketHora As Date
    Private tp1TicketHoraVencimiento As Date

    Private strrpCuit As String
    Private strrpToken As String
    Private strrpSign As String
    Private brpTicketValido As Boolean
    Private trpTicketHora As Date
    Private trpTicketHoraVencimiento As Date

    Private strccCuit As String
    Private strccToken As String
    Private strccSign As String
    Private bccTicketValido As Boolean
    Private tccTicketHora As Date
    Private tccTicketHoraVencimiento As Date

    Private strfxCuit As String
    Private strfxToken As String
    Private strfxSign As String
    Private bfxTicketValido As Boolean
    Private tfxTicketHora As Date
    Private tfxTicketHoraVencimiento As Date

    ''' <summary>
    ''' The m and fx production addresses are the same LoginCms text, but their tickets live in
    ''' separate field groups. A token stored in strmToken is not seen through strfxToken.
    ''' </summary>
    Private strmCuit As String
    Private strmToken As String
    Private strmSign As String
    Private bmTicketValido As Boolean
    Private tmTicketHora As Date
    Private tmTicketHoraVencimiento As Date

    ''' <summary>
    ''' strdCuit belongs to the d ticket group. strdCuitDeclarante, strdCuitPSad, strdCuitIE and
    ''' strdCuitATA are request fields that share the strd prefix, so pick the right one when
    ''' searching or renaming.
    ''' </summary>
    Private strdCuit As String
    Private strdToken As String
    Private strdSign As String
    Private bdTicketValido As Boolean
    Private tdTicketHora As Date
    Private tdTicketHoraVencimiento As Date

    Private strgCuit As String
    Private strgToken As String
    Private strgSign As String
    Private bgTicketValido As Boolean
    Private tgTicketHora As Date
    Private tgTicketHoraVencimiento As Date

    Private strlpgCuit As String
    Private strlpgToken As String
    Private strlpgSign As String
    Private blpgTicketValido As Boolean
    Private tlpgTicketHora As Date
    Private tlpgTicketHoraVencimiento As Date

    Private strlspCuit As String
    Private strlspToken As String
    Private strlspSign As String
    Private blspTicketValido As Boolean
    Private tlspTicketHora As Date
    Private tlspTicketHoraVencimiento As Date

    Private strtCuit As String
    Private strtToken As String
    Private strtSign As String
    Private btTicketValido As Boolean
    Private tttTicketHora As Date
    Private tttTicketHoraVencimiento As Date

    Private strrcCuit As String
    Private strrcToken As String
    Private strrcSign As String
    Private brcTicketValido As Boolean
    Private trcTicketHora As Date
    Private trcTicketHoraVencimiento As Date

    Private strrhCuit As String
    Private strrhToken As String
    Private strrhSign As String
    Private brhTicketValido As Boolean
    Private trhTicketHora As Date
    Private trhTicketHoraVencimiento As Date

    Private strraCuit As String
    Private strraToken As String
    Private strraSign As String
    Private braTicketValido As Boolean
    Private traTicketHora As Date
    Private traTicketHoraVencimiento As Date

    Private strfeccCuit As String
    Private strfecToken As String
    Private strfecSign As String
    Private bfecTicketValido As Boolean
    Private tfecTicketHora As Date
    Private tfecTicketHoraVencimiento As Date

    Private strlumCuit As String
    Private strlumToken As String
    Private strlumSign As String
    Private blumTicketValido As Boolean
    Private tlumTicketHora As Date
    Private tlumTicketHoraVencimiento As Date

    Private strocCuit As String
    Private strocToken As String
    Private strocSign As String
    Private bocTicketValido As Boolean
    Private tocTicketHora As Date
    Private tocTicketHoraVencimiento As Date

    Private stroCuit As String
    Private stroToken As String
    Private stroSign As String
    Private boTicketValido As Boolean
    Private toTicketHora As Date
    Private toTicketHoraVencimiento As Date

    ''' <summary>
    ''' strsCuit belongs to the s ticket group. The unprefixed strCuit, strToken and strSign
    ''' declared further down are a separate set and do not mirror it.
    ''' </summary>
    Private strsCuit As String
    Private strsToken As String
    Private strsSign As String
    Private bsTicketValido As Boolean
    Private tsTicketHora As Date
    Private tsTicketHoraVencimiento As Date

    Private strsriCuit As String
    Private strsriToken As String
    Private strsriSign As String
    Private bsriTicketValido As Boolean
    Private tsriTicketHora As Date
    Private tsriTicketHoraVencimiento As Date

    Private strcpeCuit As String
    Private strcpeToken As String
    Private strcpeSign As String
    Private bcpeTicketValido As Boolean
    Private tcpeTicketHora As Date
    Private tcpeTicketHoraVencimiento As Date

    ''' <summary>
    ''' Each service has a name field, a login address field, and separate production and test URL
    ''' fields. The one used depends on the mode chosen, so both URL fields must be filled for a
    ''' service that runs in both modes.
    ''' </summary>
    Private strbServicio As String
    Private cbDireccionServicio As String
    Private cbDireccionServicioURL As String
    Private cbDireccionServicioTestURL As String
    ''' <summary>
    ''' strbServicio1 and its three address fields form a second b set, just as the x1 set below
    ''' does for x. The two sets are independent, so filling the first does not fill the second.
    ''' </summary>
    Private strbServicio1 As String
    Private cbDireccionServicio1 As String
    Private cbDireccionServicioURL1 As String
    Private cbDireccionServicioTest1URL As String
    Private strxServicio As String
    Private cxDireccionServicio As String
    Private cxDireccionServicioURL As String
    Private cxDireccionServicioTestURL As String
    Private strxServicio1 As String
    Private cxDireccionServicio1 As String
    Private cxDireccionServicioURL1 As String
    Private cxDireccionServicioTestURL1 As String
    Private strsServicio As String
    Private csDireccionServicio As String
    Private csDireccionServicioURL As String
    Private csDireccionServicioTestURL As String
    ''' <summary>
    ''' This unprefixed set has no letter prefix, like the strCuit, strToken and strSign ticket
    ''' fields and the lTicketValido and tTicketHora fields declared further down.
    ''' </summary>
    Private strServicio As String
    Private cDireccionServicio As String
    Private cDireccionServicioURL As String
    Private cDireccionServicioTestURL As String
    Private strf1Servicio As String
    Private cf1DireccionServicio As String
    Private cf1DireccionServicioURL As String
    Private cf1DireccionServicioTestURL As String
    Private strp1Servicio As String
    Private cp1DireccionServicio As String
    Private cpD1ireccionServicioURL As String
    Private cp1DireccionServicioTestURL As String
    Private strp100Servicio As String
    Private cp100DireccionServicio As String
    Private cp100DireccionServicioURL As String
    Private cp100DireccionServicioTestURL As String
    Private strp5Servicio As String
    Private strp55Servicio As String
    Private cp5DireccionServicio As String
    Private cp5DireccionServicioURL As String
    Private cp5DireccionServicioTestURL As String
    Private strp13Servicio As String
    Private cp13DireccionServicio As String
    Private cp13DireccionServicioURL As String
    Private cp13DireccionServicioTestURL As String
    Private strp4Servicio As String
    Private cp4DireccionServicio As String
    Private cp4DireccionServicioURL As String
    Private cp4DireccionServicioTestURL As String
    Private strrpServicio As String
    Private crpDireccionServicio As String
    Private crpDireccionServicioURL As String
    Private crpDireccionServicioTestURL As String
    Private strccServicio As String
    Private cccDireccionServicio As String
    Private cccDireccionServicioURL As String
    Private cccDireccionServicioTestURL As String
    Private stranServicio As String
    Private canDireccionServicioURL As String
    Private canDireccionServicioTestURL As String
    Private strfxServicio As String
    Private cfxDireccionServicio As String
    Private cfxDireccionServicioURL As String
    Private cfxDireccionServicioTestURL As String
    Private strgServicio As String
    Private cgDireccionServicio As String
    Private cgDireccionServicioURL As String
    Private cgDireccionServicioTestURL As String
    Private strg1Servicio As String
    Private cg1DireccionServicio As String
    Private cg1DireccionServicioURL As String
    Private cg1DireccionServicioTestURL As String
    Private crtDireccionServicio As String
    Private crtDireccionServicioURL As String
    Private crtDireccionServicioTestURL As String
    Private strg2Servicio As String
    Private cg2DireccionServicio As String
    Private cg2DireccionServicioURL As String
    Private cg2DireccionServicioTestURL As String
    Private strg4Servicio As String
    Private cg4DireccionServicio As String
    Private cg4DireccionServicioURL As String
    Private cg4DireccionServicioTestURL As String
    Private strlpgServicio As String
    Private clpgDireccionServicio As String
    Private clpgDireccionServicioTestURL As String
    Private clpgDireccionServicioURL As String
    Private strlspServicio As String
    Private clspDireccionServicio As String
    Private clspDireccionServicioTestURL As String
    Private clspDireccionServicioURL As String
    Private strtServicio As String
    Private ctDireccionServicio As String
    Private ctDireccionServicioTestURL As String
    Private ctDireccionServicioURL As String
    Private strrcServicio As String
    Private crcDireccionServicio As String
    Private crcDireccionServicioTestURL As String
    Private crcDireccionServicioURL As String
    Private strrhServicio As String
    Private crhDireccionServicio As String
    Private crhDireccionServicioTestURL As String
    Private crhDireccionServicioURL As String
    Private strraServicio As String
    Private craDireccionServicio As String
    Private craDireccionServicioTestURL As String
    Private craDireccionServicioURL As String
    Private strfecServicio As String
    Private cfecDireccionServicio As String
    Private cfecDireccionServicioTestURL As String
    Private cfecDireccionServicioURL As String
    Private strocServicio As String
    Private cocDireccionServicio As String
    Private cocDireccionServicioURL As String
    Private cocDireccionServicioTestURL As String
    Private strlumServicio As String
    Private clumDireccionServicio As String
    Private clumDireccionServicioTestURL As String
    Private clumDireccionServicioURL As String
    Private strsriServicio As String
    Private csriDireccionServicio As String
    Private csriDireccionServicioTestURL As String
    Private csriDireccionServicioURL As String
    Private strcpeServicio As String
    Private ccpeDireccionServicio As String
    Private ccpeDireccionServicioTestURL As String
    Private ccpeDireccionServicioURL As String
    Private strcpe2Servicio As String
    Private ccpe2DireccionServicio As String
    Private ccpe2DireccionServicioTestURL As String
    Private ccpe2DireccionServicioURL As String

    ''' <summary>
    ''' These are two parallel string arrays, both Nothing until sized.
    ''' </summary>
    Private Listas2020() As String
    ''' <summary>
    ''' Listas2020respaldo is a separate array variable. Assigning Listas2020 to it directly makes
    ''' both names refer to one array, so a later change shows through both. Listas2020.Clone or
    ''' Array.Copy produces an independent snapshot instead.
    ''' </summary>
    Private Listas2020respaldo() As String

    ''' <summary>
    ''' These plain QR settings are independent of the ib and ifx QR fields and start at 0, like any
    ''' Integer field.
    ''' </summary>
    Private iqrresolucion As Integer
    Private iqrformato As Integer
    Private iqrtolerancia As Integer

    Private strCuit As String
    Private strToken As String
    Private strSign As String
    ''' <summary>
    ''' uIdentificador is a Long, so it holds values beyond Integer.MaxValue. VB has no unsigned
    ''' marking on this declaration despite the u prefix.
    ''' </summary>
    Private uIdentificador As Long

    ''' <summary>
    ''' A single message and number pair can hold only one error at a time, so a later assignment
    ''' replaces an earlier one. The error from one call has to be read before the next call sets
    ''' these fields again.
    ''' </summary>
    Private strUltimoMensajeError As String
    Private iUltimoNumeroError As Integer

    ''' <summary>
    ''' Until assigned, iModo holds the zero value of modoFiscal.
    ''' </summary>
    Private iModo As modoFiscal

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private lines around it.
    ''' </summary>
    Dim ifecnropagina As Integer

    ''' <summary>
    ''' The certificate path, password and expiry are all Strings. Because the expiry is text rather
    ''' than a Date, it has to be parsed before it can be compared with Now.
    ''' </summary>
    Private strRutaArthivoCertificado As String
    Private strRutaArthivoLicencia As String
    Private strArchivoCertificadoPassword As String
    Private strArchivoCertificadoVto As String
    ''' <summary>
    ''' Both the certificate type and the path type start at 0, so any branch on them sees 0 until
    ''' they are assigned.
    ''' </summary>
    Private iArchivoCertificadoTipo As Integer
    Private iTipoRutaArchivoCertificado As Integer

    ''' <summary>
    ''' Despite the l prefix, lTicketValido is a Boolean. It starts False, like the per-service
    ''' valid flags.
    ''' </summary>
    Private lTicketValido As Boolean
    ''' <summary>
    ''' In VB, DateTime and Date are the same type, so these compare and assign directly with the
    ''' Date fields of the per-service tickets.
    ''' </summary>
    Private tTicketHora As DateTime
    Private tTicketHoraVencimiento As DateTime

    'Respuesta del dummy.
    Private strRespuestaDummyAppServer As String
    ''' <summary>
    ''' Each service keeps three dummy reply strings, one each for the application, authentication
    ''' and database servers. They start as Nothing and are set independently, so one server's reply
    ''' can be present while another's is still unset.
    ''' </summary>
    Private strRespuestaDummyAuthServer As String
    Private strRespuestaDummyDbServer As String

    Private strbRespuestaDummyAppServer As String
    Private strbRespuestaDummyAuthServer As String
    Private strbRespuestaDummyDbServer As String

    Private strxRespuestaDummyAppServer As String
    Private strxRespuestaDummyAuthServer As String
    Private strxRespuestaDummyDbServer As String

    Private strf1RespuestaDummyAppServer As String
    Private strf1RespuestaDummyAuthServer As String
    Private strf1RespuestaDummyDbServer As String

    Private strfxRespuestaDummyAppServer As String
    Private strfxRespuestaDummyAuthServer As String
    Private strfxRespuestaDummyDbServer As String

    Private strmRespuestaDummyAppServer As String
    Private strmRespuestaDummyAuthServer As String
    Private strmRespuestaDummyDbServer As String

    Private strdRespuestaDummyAppServer As String
    Private strdRespuestaDummyAuthServer As String
    Private strdRespuestaDummyDbServer As String

    Private strgRespuestaDummyAppServer As String
    ''' <summary>
    ''' In this block the g, lpg and lsp dummy fields are grouped by server kind rather than by
    ''' service. The three fields for one service are therefore spread across three groups.
    ''' </summary>
    Private strlpgRespuestaDummyAppServer As String
    Private strlspRespuestaDummyAppServer As String

    Private strgRespuestaDummyAuthServer As String
    Private strlpgRespuestaDummyAuthServer As String
    Private strlspRespuestaDummyAuthServer As String

    Private strgRespuestaDummyDbServer As String
    Private strlpgRespuestaDummyDbServer As String
    Private strlspRespuestaDummyDbServer As String


    Private stroRespuestaDummyAppServer As String
    Private stroRespuestaDummyAuthServer As String
    Private stroRespuestaDummyDbServer As String

    Private strsRespuestaDummyAppServer As String
    Private strsRespuestaDummyAuthServer As String
    Private strsRespuestaDummyDbServer As String

    Private iIndice As Integer
    Private iFECabeceraCantReg As Integer
    ''' <summary>
    ''' Despite being about service provision, iFECabeceraPresta_serv is an Integer and not a
    ''' Boolean. Any flag-like use compares it against numbers.
    ''' </summary>
    Private iFECabeceraPresta_serv As Integer

    ''' <summary>
    ''' This is Nothing until sized. Its count is kept apart in iFECabeceraCantReg.
    ''' </summary>
    Private aFEDetalle() As FEDetalle

    Private aFERespuestaDetalle() As FEDetalleRespuesta

    Private uFERespuestaId As Long
    ''' <summary>
    ''' The FE reply CUIT is a Long, while the ticket group CUITs are Strings, so a value moving
    ''' between them must be converted.
    ''' </summary>
    Private uFERespuestaCuit As Long
    Private strFERespuestaFecha_cae As String
    Private iFERespuestaCantidadReg As Integer
    Private strFERespuestaResultado As String
    Private strFERespuestaMotivo As String
    Private strFERespuestaReproceso As String
    Private iFERespuestaPresta_serv As Integer


    '=======Declaraciones privadas ==========
    'Codigo y mensaje de error, tanto para el sub error de evento como para el propio.
    Private strPermsg As String 'Error de evento en la validación del producto
    ''' <summary>
    ''' iPerCode pairs with strPermsg. They are kept apart from the per-service event fields, so a
    ''' licence-validation event does not overwrite a service event.
    ''' </summary>
    Private iPerCode As Integer

    'Para no tener que estar colgado en el caso de no retornar valores.
    Private iTimeOut As Integer 'Es la cantidad de segundos a esperar por respuesta
    Private iTLS As Integer 'Protocolo a usar de seguridad

    ''' <summary>
    ''' The request, the signed request and the response are kept as three separate strings, so each
    ''' can be inspected after a call. Each holds only its latest value, so a second call replaces
    ''' the first call's text.
    ''' </summary>
    Private strUltimoPedidoXML As String
    Private strUltimoPedidoFirmadoXML As String
    Private strUltimaRespuestaXML As String
    Private ianousado As Integer
    Private imesusado As Integer
    Private strccRespuestaDummyDbServer As String
    Private strccRespuestaDummyAppServer As String
    Private strccRespuestaDummyAuthServer As String


    Private if1Indice As Integer
    Private iF1CabeceraCantReg As Integer
    Private iF1CabeceraPtoVta As Integer
    ''' <summary>
    ''' iF1CabeceraCantReg, iF1CabeceraPtoVta and iF1CabeceraCbteTipo are the f1 header values.
    ''' if1Indice is a separate position field, kept apart from the counts.
    ''' </summary>
    Private iF1CabeceraCbteTipo As Integer

    Private aF1Detalle() As F1Detalle
    ''' <summary>
    ''' These are two-dimensional arrays. ReDim Preserve can resize only the last dimension, so the
    ''' first dimension has to be fixed before data is kept, or the data is lost on a full ReDim.
    ''' </summary>
    Private aF1DetalleCbtesAsoc(,) As F1DetalleCbtesAsoc
    ''' <summary>
    ''' For a 2-D array, ReDim Preserve a(2, 4) after a(2, 3) keeps the existing data. ReDim
    ''' Preserve a(3, 3) changes the first dimension and throws ArrayTypeMismatchException at run
    ''' time.
    ''' </summary>
    Private aF1DetalleTributo(,) As F1DetalleTributo
    Private aF1DetalleIva(,) As F1DetalleIva
    Private aF1DetalleComprador(,) As F1DetalleComprador
    Private aF1DetalleActividad(,) As F1DetalleActividad
    Private aF1DetalleOpcional(,) As F1DetalleOpcional

    ''' <summary>
    ''' Nothing until sized. Its count is kept in iF1RespuestaCAEAItemCantidad.
    ''' </summary>
    Private aF1RespuestaDetalleCAEA() As F1DetalleRespuestaCAEA
    ''' <summary>
    ''' Despite the a prefix, aif1LimiteLote is a plain Integer and not an array.
    ''' </summary>
    Private aif1LimiteLote As Integer

    'Respuesta Detallada
    Private aF1RespuestaDetalle() As F1DetalleRespuesta
    ''' <summary>
    ''' aF1RespuestaDetalleObs is two-dimensional, like the request detail arrays, so the same ReDim
    ''' Preserve rule applies to it: only its last dimension can grow while data is kept.
    ''' </summary>
    Private aF1RespuestaDetalleObs(,) As F1DetalleRespuestaObs

    Private iF1RespuetaCantidadReg As Integer

    Private iF1RespuestaCAEAItemCantidad As Integer


    ''' <summary>
    ''' A second CAEA counter, ifxCAEAItemCantidad, is declared with the fx request counts below.
    ''' The two are separate fields and do not update each other.
    ''' </summary>
    Private iFxRespuestaCAEAItemCantidad As Integer
    ''' <summary>
    ''' A 1-based VB Collection, like g1ccNoEspecificar.
    ''' </summary>
    Private ccfxNoEspecificar As Collection
    Private strfxQRArchivo As String
    Private ifxqrresolucion As Integer
    Private ifxqrformato As Integer
    Private ifxqrtolerancia As Integer

    ''' <summary>
    ''' Long holds up to 19 digits. An Integer tops out at 2147483647, which is 10 digits.
    ''' </summary>
    Private lfxCodigoAutorizacion As Long
    ''' <summary>
    ''' Declared String despite the i prefix, so the authorisation type is kept as text.
    ''' </summary>
    Private ifxCodigoTipoAutorizacion As String
    Private ifxCodigoConcepto As Integer
    Private strfxCodigoMoneda As String
    Private ifxCodigoTipoComprobante As Integer
    Private ifxCodigoTipoDocumento As Integer
    ''' <summary>
    ''' Despite the i prefix, ifxCotizacionMoneda is a Double.
    ''' </summary>
    Private ifxCotizacionMoneda As Double
    ''' <summary>
    ''' Unlike the other fields here, this one has an initializer. It runs each time a Factura is
    ''' constructed, before any constructor body code.
    ''' </summary>
    Private strCanMisMonExt As String = ""
    ''' <summary>
    ''' These fx dates are typed Date, while the b, s and x dates above are kept as strings. Values
    ''' moving between the two need explicit conversion.
    ''' </summary>
    Private dfxFechaEmision As Date
    Private dfxFechaServicioDesde As Date
    Private dfxFechaServicioHasta As Date
    Private dfxFechaVencimiento As Date
    Private dfxFechaVencimientoPago As Date
    Private dfxFEchaHoraGen As Date
    Private nfxImporteExento As Double
    Private nfxImporteGravado As Double
    Private nfxImporteNoGravado As Double
    Private nfxImporteOtrosTributos As Double
    Private nfxImporteSubtotal As Double
    ''' <summary>
    ''' Rounding a Double can surprise. Math.Round(2.675, 2) gives 2.67, because 2.675 is stored as
    ''' a value slightly below it. Decimal amounts rounded with Math.Round do not have this problem.
    ''' </summary>
    Private nfxImporteTotal As Double
    Private lfxNumeroComprobante As Long
    Private lfxNumeroDocumento As Long
    ''' <summary>
    ''' Despite the n prefix used for the amounts, nfxcondicionivareceptor is an Integer.
    ''' </summary>
    Private nfxcondicionivareceptor As Integer
    Private ifxPuntoVenta As Integer
    Private strfxObservaciones As String

    ''' <summary>
    ''' Each fx array below has its own count field here. Keep count and array in step.
    ''' </summary>
    Private ifxComprobantesAsociadosItemCantidad As Integer
    Private ifxItemsCantidad As Integer
    Private ifxCAEAItemCantidad As Integer
    Private ifxOtrosTributosItemCantidad As Integer
    Private ifxDatosAdicionalesItemCantidad As Integer
    ''' <summary>
    ''' ixDatosAdicionalesItemCantidad belongs to the x group even though it sits among the fx
    ''' counts. It pairs with axDatosAdicionales below, not with aFxDatosAdicionales.
    ''' </summary>
    Private ixDatosAdicionalesItemCantidad As Integer

    Private ifxSubTotalesIvaItemCantidad As Integer
    Private strfxComprobanteAsociadoFechaDesde As String
    Private strfxComprobanteAsociadoFechaHasta As String

    Private strfxqrTipoCodigo As String

    Private aFxItems() As fxItems
    Private aFxCAEAs() As fxCAEA
    Private aFxComprobantesAsociados() As fxComprobantesAsociados
    Private aFxOtrosTributos() As fxOtrosTributos
    Private aFxDatosAdicionales() As fxDatosAdicionales

    Private aFxSubTotalesIva() As fxSubTotalesIva
    ''' <summary>
    ''' axDatosAdicionales is the x array placed among the fx arrays. Its count is
    ''' ixDatosAdicionalesItemCantidad.
    ''' </summary>
    Private axDatosAdicionales() As xDatosAdicionales

    'Respuesta
    Private strfxRespuestaResultado As String
    ''' <summary>
    ''' The returned CAE is kept as a Long. Leading zeros are not stored and have to be restored
    ''' when formatting if a fixed width is needed.
    ''' </summary>
    Private lfxRespuestaCAE As Long
    Private lfxRespuestaCUIT As Long
    ''' <summary>
    ''' The fx reply dates are Date values that start at Date.MinValue, so an unfilled reply shows
    ''' year 1 rather than Nothing.
    ''' </summary>
    Private dfxRespuestaFechaEmision As Date
    Private dfxRespuestaFechaVencimientoCAE As Date
    Private ifxRespuestaCodigoTipoComprobante As Integer
    Private lfxRespuestaNumeroComprobante As Long
    Private ifxRespuestaNumeroPuntoVenta As Integer



    Private aFxRespuestaDetalleCAEA() As FxDetalleRespuestaCAEA

    ''' <summary>
    ''' aanDatos and aanErrores take their counts from iaItemCantidad and iaItemErrorCantidad. The
    ''' count names do not repeat the an prefix, so search by those exact names.
    ''' </summary>
    Private aanDatos() As xanItem
    Private aanErrores() As xanError
    Private iaItemCantidad As Integer
    Private iaItemErrorCantidad As Integer
    Private stranResultadoCodigoTransaccion As String

    'Respuesta detallada.
    Private strF1RespuestaFchProceso As String
    Private strF1RespuestaReProceso As String
    Private strF1RespuestaResultado As String

    ''' <summary>
    ''' The f1 CAEA is a String here, while iF1RespuestaCAEAPeriodo, iF1RespuestaCAEAOrden and
    ''' iF1RespuestaCAEAPtoVta are Integers and its dates are Strings.
    ''' </summary>
    Private strF1RespuestaCAEA As String
    Private iF1RespuestaCAEAPeriodo As Integer
    Private iF1RespuestaCAEAOrden As Integer
    Private strF1RespuestaCAEAFchVigDesde As String
    Private strF1RespuestaCAEAFchVigHasta As String
    Private strF1RespuestaCAEAFchTopeInf As String
    Private strF1RespuestaCAEAFchProceso As String
    Private iF1RespuestaCAEAPtoVta As Integer

    Private strF1RespuestaMonedaId As String
    ''' <summary>
    ''' Despite the i prefix, iF1RespuestaMonedaCotiz is a Double, while its date,
    ''' strF1RespuestaMonedaFchCotiz, is kept as text.
    ''' </summary>
    Private iF1RespuestaMonedaCotiz As Double
    Private strF1RespuestaMonedaFchCotiz As String
    Private irtCantidad As Integer
    Private iberrcode As Integer
    Private strberrmsg As String


    Private iIndiceItem As Integer
    Private iItemCantidad As Integer
    Private ixItemCantidad As Integer
    Private ixActividadCantidad As Integer
    ''' <summary>
    ''' These g counters belong to agEspecie, agProvincia, agCosecha, agEstablecimiento,
    ''' ag1Consulta, agLocalidad and agLocalidadTodas. Those arrays are declared much further down,
    ''' so each array and its count must be kept in step across that distance.
    ''' </summary>
    Private igEspecieItemCantidad As Integer
    Private igProvinciaItemCantidad As Integer
    Private igCosechaItemCantidad As Integer
    Private igEstablecimientoItemCantidad As Integer
    Private ig1CTGConsultaItemCantidad As Integer
    Private igLocalidadItemCantidad As Integer
    Private igLocalidadTodasItemCantidad As Integer
    Private ixPermisoCantidad As Integer
    Private ixPermisoNoInformar As Integer
    Private ixCmps_asocCantidad As Integer

    Private ibMonedaItemCantidad As Integer
    Private ixMonedaItemCantidad As Integer
    Private ixPtoVentaItemCantidad As Integer
    Private ixIdiomaItemCantidad As Integer
    Private ixTipo_expoItemCantidad As Integer
    Private ixIncoTermsItemCantidad As Integer
    Private ixPaisItemCantidad As Integer
    Private ixCuitItemCantidad As Integer
    Private isMonedaItemCantidad As Integer

    Private ibProductoItemCantidad As Integer


    Private ibTipo_CbteItemCantidad As Integer
    Private ixTipo_CbteItemCantidad As Integer
    Private isTipo_CbteItemCantidad As Integer
    Private ibTipoIvaItemCantidad As Integer
    Private isTipoIvaItemCantidad As Integer
    Private ibUMedItemCantidad As Integer
    Private ixUMedItemCantidad As Integer
    Private ibTipoDocItemCantidad As Integer
    Private isTipoDocItemCantidad As Integer
    Private ibZonaItemCantidad As Integer

    Private abProductoItem() As bProductoItem
    Private axItems() As xItem
    Private axActividdes() As xActividades
    Private axPermisos() As xPermisos
    Private axCmps_asocs() As xCmps_asoc
    Private asItem() As sItem
    ''' <summary>
    ''' VB identifiers are not case-sensitive. A new field named abMoneda would clash with aBMoneda
    ''' and fail to compile, so the B and b prefixes used here do not make names distinct on their
    ''' own.
    ''' </summary>
    Private aBMoneda() As bMoneda
    Private axMoneda() As xMoneda
    Private axPtoVenta() As xPtoVenta
    Private axIdioma() As xIdioma
    Private axTipo_expo() As xTipo_expos
    Private axIncoTerms() As xIncotermss
    Private axPais() As xPais
    Private axPaisCuit() As xPaisCuit

    Private aSMoneda() As sMoneda
    Private abZona() As bZonas
    Private aBUMed() As bUMed
    Private axUMed() As xUMed
    Private adFamilia() As dFamilia
    Private aBTipoDoc() As bTipoDoc
    Private asTipoDoc() As sTipoDoc
    Private abTipoIva() As bTipoIva
    Private asTipoIva() As sTipoIva

    Private aBTipo_cpte() As bTipo_cbtes
    Private axTipo_cbte() As xTipo_cbtes
    Private aSTipo_cpte() As sTipo_cbtes
    Private aBProducto() As bProducto

    'Respuesta de la validación del hecho.
    Private isEventCode As Integer
    Private strsEventMsg As String
    'Respuesta del error de la validación.
    Private iserrcode As Integer
    Private strserrmsg As String

    ''' <summary>
    ''' Each f1 catalogue array has its count field right after it. With the array Nothing and the
    ''' count 0, a loop For i = 0 To count - 1 runs zero times, while UBound on the array would
    ''' throw.
    ''' </summary>
    Private af1TiposActividad() As f1TipoActividad
    Private if1TiposActividadItemCantidad As Integer
    Private af1TiposCbte() As f1TiposCbte
    Private if1TiposCbteItemCantidad As Integer
    Private af1TiposTributo() As f1TiposTributo
    Private if1TiposTributoItemCantidad As Integer
    Private af1TiposOpcional() As f1TiposOpcional
    Private if1TiposOpcionalItemCantidad As Integer
    Private af1TiposMoneda() As f1TiposMoneda
    Private if1TiposMonedaItemCantidad As Integer
    Private af1TiposIva() As f1TiposIva
    Private if1TiposIvaItemCantidad As Integer
    Private af1TiposDoc() As f1TiposDoc
    Private if1TiposDocItemCantidad As Integer
    Private af1PtosVenta() As f1PtosVenta
    Private if1PtosVentaItemCantidad As Integer
    Private af1TiposConcepto() As f1TiposConcepto
    Private if1TiposConceptoItemCantidad As Integer
    Private af1Error() As f1Error
    Private if1ErrorItemCantidad As Integer
    Private af1Event() As f1Event
    Private if1EventItemCantidad As Integer

    Private afxLista() As fxLista
    Private ifxListaItemCantidad As Integer
    Private afxError() As fxError
    Private ifxErrorItemCantidad As Integer

    Private aocLista() As ocLista
    Private iocListaItemCantidad As Integer

    Private aocError() As ocError
    Private iocErrorItemCantidad As Integer


    Private afxObervacion() As fxObservacion
    Private ifxObervacionItemCantidad As Integer
    ''' <summary>
    ''' fx events reuse the f1Event type, so both event lists share one shape.
    ''' </summary>
    Private afxEvent() As f1Event
    ''' <summary>
    ''' ifxEventItemCantidad counts afxEvent. if1EventItemCantidad counts af1Event, and the two
    ''' lists are independent even though they share the f1Event type.
    ''' </summary>
    Private ifxEventItemCantidad As Integer

    'Desarollos especiales para clientes:
    '-arba,probaremito.
    Private arbaremito As rtarba
    ''' <summary>
    ''' These hold the provincial remito request and its reply. They are separate from the national
    ''' remito fields further down.
    ''' </summary>
    Private respuestaarba As TBCOMPROBANTE
    Private respuestaarbaerror As TBError

    ''' <summary>
    ''' rtstrRespuesta is a plain String, separate from the typed respuestaarba and
    ''' respuestaarbaerror replies.
    ''' </summary>
    Private rtstrRespuesta As String

    'Para utilizarlo en la parte del ctg

    Private agEspecie() As gEspecie
    Private agProvincia() As gProvincia
    Private agCosecha() As gCosecha
    Private ag1Consulta() As g1Consulta

    Private agEstablecimiento() As gEstablecimiento
    Private agLocalidad() As gLocalidad
    Private agLocalidadTodas() As gLocalidadTodas
    'wslpg


    Private ilpgListaItemCantidad As Integer
    Private ilpgErrorItemCantidad As Integer

    Private ilspListaItemCantidad As Integer
    Private itListaItemCantidad As Integer
    Private ilspErrorItemCantidad As Integer
    Private iTErrorItemCantidad As Integer



    ''' <summary>
    ''' These four counts pair with arcErrores, afecErrores, alumErrores and acpeErrores below. Each
    ''' pair must be resized and counted together.
    ''' </summary>
    Private ircErrorItemCantidad As Integer
    Private ifecErrorItemCantidad As Integer
    Private ilumErrorItemCantidad As Integer
    Private icpeErrorItemCantidad As Integer

    Private alpgLista() As lpgLista
    ''' <summary>
    ''' lpgRespuesta is left unqualified, so it has to resolve to exactly one type among the
    ''' imported namespaces. Adding a type of that name to a second imported namespace would make
    ''' this line ambiguous and stop the build.
    ''' </summary>
    Private lpgxRespuesta As lpgRespuesta
    ''' <summary>
    ''' Test and production proxies are generated into different namespaces. Their types are
    ''' distinct even when identical in shape, so a test value can never be assigned to a Real
    ''' field. Both namespaces are imported, so names they share must be qualified, as they are
    ''' here.
    ''' </summary>
    Private lpgRespuestaAjuste As lpgAFIPTest.LpgAjusteUnificadoRespType
    Private lpgRespuestaAjusteReal As lpgAFIP.LpgAjusteUnificadoRespType
    Private lsgRespuestaAjuste As lpgAFIPTest.LsgAjustarXCoeContratoReturnType
    Private lsgRespuestaAjusteReal As lpgAFIP.LsgAjustarXCoeContratoReturnType
    Private lsgRespuestaConsulta As lpgAFIPTest.LsgConsultaReturnType
    Private lsgRespuestaConsultaReal As lpgAFIP.LsgConsultaReturnType

    Private alpgErrores() As lpgError


    Private alspErrores() As lspError
    Private atErrores() As tError
    Private arcErrores() As rcError
    Private afecErrores() As fecError
    Private alumErrores() As lumError
    Private acpeErrores() As cpeError


    Private xlpgLiquidacion As lpgLiquidacion
    ''' <summary>
    ''' The lpg request objects in this block are typed from lpgAFIPTest, and the matching Real ones
    ''' below from lpgAFIP. Data filled into one has to be copied member by member into the other
    ''' when the mode changes.
    ''' </summary>
    Private xlpgplantadepositoelevador As lpgAFIPTest.CgAutorizarPrimariaType
    Private xlpgRetiroTransferencia As lpgAFIPTest.CgAutorizarRetiroTransferenciaType
    Private xlpgPreexistente As lpgAFIPTest.CgAutorizarPreexistenteType
    Private xlpgPreexistenteFusion As lpgAFIPTest.CgAutorizarPreexistenteFusionType
    Private xlpgCabecera As lpgAFIPTest.CgCabeceraAutorizarType

    'REALRespuestas de Altas, ajusta y primaria
    Private xlpgplantadepositoelevadorReal As lpgAFIP.CgAutorizarPrimariaType
    Private xlpgRetiroTransferenciaReal As lpgAFIP.CgAutorizarRetiroTransferenciaType
    Private xlpgPreexistenteReal As lpgAFIP.CgAutorizarPreexistenteType
    Private xlpgPreexistenteFusionReal As lpgAFIP.CgAutorizarPreexistenteFusionType
    Private xlpgCabeceraReal As lpgAFIP.CgCabeceraAutorizarType

    ''' <summary>
    ''' These CG replies are the test versions. Their Real counterparts, typed from lpgAFIP, are
    ''' declared much further down with the xlsg and xlg ajuste pair.
    ''' </summary>
    Private xlpgRespuestaCGAutorizar As lpgAFIPTest.CgAutorizarReturnType
    Private xlpgRespuestaCGConsultar As lpgAFIPTest.CgConsultarReturnType
    Private xlpgRespuestaCGSolicitarAnulacion As lpgAFIPTest.CgSolicitarAnulacionReturnType
    Private xlpgRespuestaCGBuscarCTG As lpgAFIPTest.CgBuscarCtgReturnType
    Private xlpgRespuestaCgBuscarCertConSaldoDisponible As lpgAFIPTest.CgBuscarCertConSaldoDisponibleReturnType

    Private xlumRespuestaConsultarProvincia As lumAFIPTest.ConsultarProvinciasRespuesta
    Private xlumRespuestaConsultarProvinciaReal As lumAFIP.ConsultarProvinciasRespuesta
    Private xlumRespuestaConsultarLocalidad As lumAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta
    Private xlumRespuestaConsultarLocalidadReal As lumAFIP.ConsultarLocalidadesPorProvinciaRespuesta
    Private xlumRespuestaConsultarOtros As lumAFIPTest.ConsultarOtrosImpuestosRespuesta
    Private xlumRespuestaConsultarOtrosReal As lumAFIP.ConsultarOtrosImpuestosRespuesta
    Private xlumRespuestaConsultarConceptos As lumAFIPTest.ConsultarBonificacionesPenalizacionesRespuesta
    Private xlumRespuestaConsultarConceptosReal As lumAFIP.ConsultarBonificacionesPenalizacionesRespuesta
    Private xlumRespuestaLiquidacion As lumAFIPTest.LiquidacionDetalleRespuesta
    Private xlumRespuestaLiquidacionReal As lumAFIP.LiquidacionDetalleRespuesta
    Private xlumGenerarLiquidacion As lumAFIPTest.GenerarLiquidacionSolicitud
    Private xlumGenerarLiquidacionReal As lumAFIP.GenerarLiquidacionSolicitud
    Private xlumRespuestaConsultarPuntosVentaRespuesta As lumAFIPTest.ConsultarPuntosVentaRespuesta
    Private xlumRespuestaConsultarPuntosVentaRespuestaReal As lumAFIP.ConsultarPuntosVentaRespuesta


    ''' <summary>
    ''' The padron proxies are not among the Imports at the top, so their types are written out in
    ''' full. A shorter unqualified name would not compile here.
    ''' </summary>
    Private xp1Respuesta As WSAFIPFE.afipPadron.personaReturn
    Private xp1RespuestaTest As WSAFIPFE.afipPadronTest.personaReturn

    Private xp5Respuesta As WSAFIPFE.afipPadron5.personaReturn
    ''' <summary>
    ''' This uses the afipPadronTest5 proxy, not afipPadron5, so xp5Respuesta and xp52Respuesta are
    ''' different types and are not interchangeable.
    ''' </summary>
    Private xp52Respuesta As afipPadronTest5.personaReturn
    Private xp52RespuestaTest As afipPadronTest5.personaReturn
    Private xp5RespuestaTest As WSAFIPFE.afipPadronTest5.personaReturn

    ''' <summary>
    ''' The test field is typed from afipPadronTest5, the production one from WSPADRON13, so the two
    ''' come from different proxy namespaces.
    ''' </summary>
    Private xp13Respuesta As WSAFIPFEC.WSPADRON13.personaReturn
    Private xp13RespuestaTest As afipPadronTest5.personaReturn

    ''' <summary>
    ''' Unlike the other padron replies, the p100 pair is typed parameterCollectionReturn, not
    ''' personaReturn. Code that reads personaReturn members cannot be reused for it.
    ''' </summary>
    Private xp100Respuesta As WSAFIPFE.afippadron100.parameterCollectionReturn
    Private xp100RespuestaTest As WSAFIPFE.afipPadronTest100.parameterCollectionReturn

    Private xp4Respuesta As WSAFIPFE.afipPadron4.personaReturn
    Private xp4RespuestaTest As WSAFIPFE.afipPadronTest4.personaReturn

    Private xlspRespuestaconsultarProvincia As lspAFIPTest.ConsultarProvinciasRespuesta
    Private xlspRespuestaConsultarLocalidad As lspAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta
    Private xlspRespuestaConsultarOperacion As lspAFIPTest.ConsultarOperacionesRespuesta
    Private xlspRespuestaConsultaTipoComprobante As lspAFIPTest.ConsultarTiposComprobanteRespuesta
    Private xlspRespuestaConsultaTipoLiquidacion As lspAFIPTest.ConsultarTiposLiquidacionRespuesta
    Private xlspRespuestaConsultaCaracteresParticipante As lspAFIPTest.ConsultarCaracteresParticipanteRespuesta
    Private xlspRespuestaConsultaCategoriasRespuesta As lspAFIPTest.ConsultarCategoriasRespuesta
    Private xlspRespuestaConsultaMotivosRespuesta As lspAFIPTest.ConsultarMotivosRespuesta
    Private xlspRespuestaConsultaRazasRespuesta As lspAFIPTest.ConsultarRazasRespuesta
    ''' <summary>
    ''' This shares ConsultarRazasRespuesta with xlspRespuestaConsultaRazasRespuesta, so either
    ''' field can hold either query's reply.
    ''' </summary>
    Private xlspRespuestaConsultaRazasPorcinaRespuesta As lspAFIPTest.ConsultarRazasRespuesta
    Private xlspRespuestaConsultaCortesRespuesta As lspAFIPTest.ConsultarCortesRespuesta
    Private xlspRespuestaConsultaGastosRespuesta As lspAFIPTest.ConsultarGastosRespuesta
    Private xlspRespuestaConsultaTributoRespuesta As lspAFIPTest.ConsultarTributosRespuesta

    Private xlspRespuestaCabeceraLiquidacion As lspAFIPTest.CabeceraLiquidacionRespuesta
    Private xlspRespuestaDetalleLiquidacion As lspAFIPTest.ItemDetalleLiquidacionRespuesta
    Private xlspRespuestaDetalleLiquidacionAvicola As lspAFIPTest.ItemDetalleLiquidacionAvicolaRespuesta
    'Agrego los conceptos del aponete avicola
    Private xlsprespuestaConceptosAvicola As lspAFIPTest.ConsultarConceptosAvicolaRespuesta
    Private xlsprespuestaDatosLiquidacionAvicola As lspAFIPTest.DatosLiquidacionAvicolaRespuesta

    Private xlspGenerarLiquidacion As lspAFIPTest.GenerarLiquidacionSolicitud
    Private xlspGenerarLiquidacionAvicola As lspAFIPTest.GenerarLiquidacionAvicolaSolicitud
    Private xlspGenerarLiquidacionRealAvicola As lspAFIP.GenerarLiquidacionAvicolaSolicitud
    Private xlspGenerarAjusteAvicola As lspAFIPTest.GenerarAjusteAvicolaSolicitud
    Private xlspGenerarAjusterRealAvicola As lspAFIP.GenerarAjusteAvicolaSolicitud

    Private xlspAjustarLiquidacion As lspAFIPTest.GenerarAjusteSolicitud
    ''' <summary>
    ''' This field shares its type with xlspRespuestaConsultaCaracteresParticipante, so the type
    ''' alone cannot say which of the two a value belongs to.
    ''' </summary>
    Private xlspConsultarCaracterParticipante As lspAFIPTest.ConsultarCaracteresParticipanteRespuesta
    Private xlspRespuestaLiquidacion As lspAFIPTest.LiquidacionDetalleRespuesta
    Private xlspRespuestaAjusteLiquidacionAvicola As lspAFIPTest.LiquidacionAvicolaDetalleRespuesta
    Private xlspRespuestaAjusteLiquidacionREalAvicola As lspAFIP.LiquidacionAvicolaDetalleRespuesta
    Private xlspRespuestaLiquidacionAvicola As lspAFIPTest.LiquidacionAvicolaDetalleRespuesta
    Private xlspRespuestaLiquidacionRealAvicola As lspAFIP.LiquidacionAvicolaDetalleRespuesta
    Private xlspRespuestaRealconsultarProvincia As lspAFIP.ConsultarProvinciasRespuesta
    Private xlspRespuestaRealConsultarLocalidad As lspAFIP.ConsultarLocalidadesPorProvinciaRespuesta
    Private xlspRespuestaRealConsultarOperacion As lspAFIP.ConsultarOperacionesRespuesta
    Private xlspRespuestaRealConsultaTipoComprobante As lspAFIP.ConsultarTiposComprobanteRespuesta
    Private xlspRespuestaRealConsultaTipoLiquidacion As lspAFIP.ConsultarTiposLiquidacionRespuesta
    Private xlspRespuestaRealConsultaCaracteresParticipante As lspAFIP.ConsultarCaracteresParticipanteRespuesta
    Private xlspRespuestaRealConsultaCategoriasRespuesta As lspAFIP.ConsultarCategoriasRespuesta
    Private xlspRespuestaRealConsultaMotivosRespuesta As lspAFIP.ConsultarMotivosRespuesta
    Private xlspRespuestaRealConsultaRazasRespuesta As lspAFIP.ConsultarRazasRespuesta
    Private xlspRespuestaRealConsultaRazasPorcinaRespuesta As lspAFIP.ConsultarRazasRespuesta
    Private xlspRespuestaRealConsultaCortesRespuesta As lspAFIP.ConsultarCortesRespuesta
    Private xlspRespuestaRealConsultaGastosRespuesta As lspAFIP.ConsultarGastosRespuesta
    Private xlspRespuestaRealConsultaTributoRespuesta As lspAFIP.ConsultarTributosRespuesta

    Private xlspRespuestaRealCabeceraLiquidacion As lspAFIP.CabeceraLiquidacionRespuesta
    Private xlspRespuestaRealDetalleLiquidacion As lspAFIP.ItemDetalleLiquidacionRespuesta

    Private xlspGenerarRealLiquidacion As lspAFIP.GenerarLiquidacionSolicitud
    Private xlspAjustarRealLiquidacion As lspAFIP.GenerarAjusteSolicitud
    Private xlspRespuestaRealLiquidacion As lspAFIP.LiquidacionDetalleRespuesta

    Private xlspRespuestaRealDetalleLiquidacionAvicola As lspAFIP.ItemDetalleLiquidacionAvicolaRespuesta

    'Para el remito electrónico carnico
    Private xrcRespuestaConsultarCodigosDomicilio As rcAFIPTest.ConsultarCodigosDomicilioReturnType
    Private xrcRespuestaConsultarReceptoresValidos As rcAFIPTest.consultarReceptoresValidosReturnType
    Private xrcRespuestaConsultarPuntoEmision As rcAFIPTest.ConsultarPuntosEmisionReturnType
    Private xrcRespuestaConsultarTipoComprobante As rcAFIPTest.ConsultarTiposComprobanteReturnType
    Private xrcRespuestaConsultarTipoContingencia As rcAFIPTest.ConsultarTiposContingenciaReturnType
    Private xrcRespuestaConsultarCategoriasEmisor As rcAFIPTest.ConsultarCategoriasEmisorReturnType
    Private xrcRespuestaConsultarCategoriasReceptor As rcAFIPTest.ConsultarCategoriasReceptorReturnType
    Private xrcRespuestaConsultarTipoEstado As rcAFIPTest.ConsultarTiposEstadoReturnType
    Private xrcRespuestaConsultarGrupoCarne As rcAFIPTest.ConsultarGruposCarneReturnType
    Private xrcRespuestaConsultarTipoCarne As rcAFIPTest.ConsultarTiposCarneReturnType
    Private xrcRespuestaRemito As rcAFIPTest.RemitoReturnType
    Private xrcRespuestaAutorizar As rcAFIPTest.AutorizarRemitoReturnType
    Private xrcRespuestaAnularRemito As rcAFIPTest.AnularRemitoReturnType
    Private xrcRespuestaRegistrar As rcAFIPTest.RegistrarRecepcionReturnType
    Private xrcRespuestaModificarViaje As rcAFIPTest.ModificarViajeReturnType
    Private xrcRespuestaInformarContingencia As rcAFIPTest.InformarContingenciaReturnType
    Private xrcRespuestaConsultarRemito As rcAFIPTest.ConsultarRemitoReturnType
    Private xrcRespuestaconsultarremitoImporte As rcAFIPTest.ConsultarRemitoImporteReturnType
    Private xrcrespuestaconsultarremitoemisor As rcAFIPTest.ConsultarRemitosReturnType
    Private xrcrespuestaconsultarEstadoremito As rcAFIPTest.ConsultarEstadosRemitoReturnType

    Private xrhautomotor As rhAFIPTest.AutomotorType
    Private xrhferroviario As rhAFIPTest.FerroviarioType
    Private xrhTransporteNacional As rhAFIPTest.TransporteNacionalComplexType
    Private xrhTransporteExtranjero As rhAFIPTest.TransporteExtranjeroComplexType
    Private xrhRespuestaConsultarReceptoresValidos As rhAFIPTest.consultarReceptoresValidosReturnType
    Private xrhReceptorNacional As rhAFIPTest.ReceptorNacionalComplexType
    Private xrhReceptorNacionalNoCat As rhAFIPTest.ReceptorNacionalNoCategComplexType
    Private xrhReceptorExtranjero As rhAFIPTest.ReceptorExtranjeroComplexType
    Private xrhRespuestaConsultarCodigosDomicilio As rhAFIPTest.ConsultarCodigosDomicilioReturnType
    Private xrhRespuestaConsultarPuntoEmision As rhAFIPTest.ConsultarPuntosEmisionReturnType
    ''' <summary>
    ''' Several rh queries return the same ConsultarCodigoDescripcionReturnType. The field name, not
    ''' the type, tells which query a value came from.
    ''' </summary>
    Private xrhRespuestaConsultarTipoComprobante As rhAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xrhRespuestaConsultarTipoContingencia As rhAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xrhrespuestaconsultarTiposEmbalaje As rhAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xrhrespuestaconsultarUnidadesVenta As rhAFIPTest.ConsultarCodigoDescripcionReturnType

    ''' <summary>
    ''' This Real field is declared among the rh test fields, apart from the other rhAFIP reply
    ''' fields further down.
    ''' </summary>
    Private xrhrealRespuestaConsultarReceptoresValidos As rhAFIP.consultarReceptoresValidosReturnType
    ''' <summary>
    ''' TipoEstado uses a different reply type from its ConsultarCodigoDescripcionReturnType
    ''' neighbours. Its value cannot be stored in their fields or handled by code written for that
    ''' type.
    ''' </summary>
    Private xrhRespuestaConsultarTipoEstado As rhAFIPTest.ConsultarCodigoDescripcionStringReturnType
    Private xrhRespuestaConsultarTipoMercaderia As rhAFIPTest.ConsultarCodigoDescripcionReturnType
    ''' <summary>
    ''' These two rh fields are typed from the rc proxy, so they accept only rc responses, not rh
    ''' ones.
    ''' </summary>
    Private xrhRespuestaConsultarGrupoCarne As rcAFIPTest.ConsultarGruposCarneReturnType
    Private xrhRespuestaConsultarTipoCarne As rcAFIPTest.ConsultarTiposCarneReturnType
    ''' <summary>
    ''' Five rh operations reply with OperacionReturnType, so which operation produced a value is
    ''' known only from the field it is stored in.
    ''' </summary>
    Private xrhRespuestaRemito As rhAFIPTest.RemitoReturnType
    Private xrhRespuestaAutorizar As rhAFIPTest.OperacionReturnType
    Private xrhRespuestaAnularRemito As rhAFIPTest.OperacionReturnType
    Private xrhRespuestaRegistrar As rhAFIPTest.OperacionReturnType
    Private xrhRespuestaModificarViaje As rhAFIPTest.OperacionReturnType
    Private xrhRespuestaInformarContingencia As rhAFIPTest.OperacionReturnType
    Private xrhRespuestaConsultarRemito As rhAFIPTest.ConsultarRemitoReturnType
    Private xrhrespuestaconsultarremitoemisor As rhAFIPTest.ConsultarRemitosReturnType
    Private xrhrespuestaconsultarEstadoremito As rhAFIPTest.ConsultarEstadosRemitoReturnType

    Private xraautomotor As raAFIPTest.AutomotorType
    Private xraferroviario As raAFIPTest.FerroviarioType
    ''' <summary>
    ''' xraducto is a SiSimpleType, unlike the automotor and ferroviario transport fields next to
    ''' it, which use full transport types.
    ''' </summary>
    Private xraducto As raAFIPTest.SiSimpleType
    Private xraReceptorNacional As raAFIPTest.ReceptorNacionalComplexType
    Private xrarespuestaautorizarremito As raAFIPTest.AutorizarRemitoReturnType
    Private xraRespuestaConsultarAduana As raAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xraRespuestaConsultarTipoTitular As raAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xraRespuestaConsultarPais As raAFIPTest.ConsultarPaisesReturnType
    Private xraRespuestaConsultarCodigosDomicilio As raAFIPTest.ConsultarCodigosDomicilioReturnType
    Private xraRespuestaConsultarPuntoEmision As raAFIPTest.ConsultarPuntosEmisionReturnType
    Private xraRespuestaConsultarTipoComprobante As raAFIPTest.ConsultarTiposComprobanteReturnType
    Private xraRespuestaConsultarTipoContingencia As raAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xrarespuestaconsultarTiposEmbalaje As raAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xrarespuestaconsultarUnidadesVenta As raAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xraRespuestaConsultarTipoMercaderia As raAFIPTest.ConsultarCodigoDescripcionReturnType
    Private xraRespuestaRemito As raAFIPTest.RemitoReturnType
    Private xraRespuestaModificarConductor As raAFIPTest.ModificarConductorReturnType
    Private xraRespuestaConvalidarEmisor As raAFIPTest.ConvalidarEmisorReturnType
    Private xraRespuestaInformarContingencia As raAFIPTest.InformarContingenciaReturnType
    Private xraRespuestaConsultarRemito As raAFIPTest.ConsultarRemitoReturnType
    Private xrarespuestaconsultarEstadoremito As raAFIPTest.ConsultarEstadosRemitoReturnType
    Private xraRespuestaRegistrar As raAFIPTest.ConfirmarRecepcionMercaderiaReturnType

    'Remitos Electronicos Cárnicos.

    Private xrcRemito As rcAFIPTest.RemitoType
    ''' <summary>
    ''' The receptor lists are arrays per proxy, test and Real. They are Nothing until sized.
    ''' </summary>
    Private xrcReceptores() As rcAFIPTest.ReceptoresType
    Private xrcRealReceptores() As rcAFIP.ReceptoresType
    Private xrhReceptores() As rhAFIPTest.ReceptoresType
    Private xrhRealReceptores() As rhAFIP.ReceptoresType
    ''' <summary>
    ''' The rc remito comes in three separate request shapes: RemitoType, RemitoNoCategType and
    ''' RemitoImporteType. Filling one does not fill the others.
    ''' </summary>
    Private xrcRemitoNoCat As rcAFIPTest.RemitoNoCategType
    Private xrcRemitoImporte As rcAFIPTest.RemitoImporteType
    Private xrcAutorizarRemito As rcAFIPTest.AutorizacionSimpleType
    ''' <summary>
    ''' This is an array of reception items and is Nothing until sized. Its single-value
    ''' counterpart, xrcregistrarEstado, needs no sizing.
    ''' </summary>
    Private xrcRegistrarRecepcionMercaderia() As rcAFIPTest.RecepcionMercaderiaType
    Private xrcregistrarEstado As rcAFIPTest.EstadoRecepcionSimpleType

    Private xrhRemito As rhAFIPTest.RemitoBaseType
    Private xrhAutorizarRemito As rhAFIPTest.AutorizacionSimpleType
    Private xrhRegistrarRecepcionMercaderia() As rhAFIPTest.MercaderiaKgType
    Private xrhregistrarEstado As rhAFIPTest.EstadoRecepcionSimpleType

    Private xrhRealRemito As rhAFIP.RemitoBaseType
    Private xrhRealAutorizarRemito As rhAFIP.AutorizacionSimpleType
    Private xrhRealRegistrarRecepcionMercaderia() As rhAFIP.MercaderiaKgType
    Private xrhRealregistrarEstado As rhAFIP.EstadoRecepcionSimpleType

    Private xraRemito As raAFIPTest.RemitoBaseType
    Private xraEmitirRemito As raAFIPTest.EmitirRemitoType
    Private xraAutorizarRemito As raAFIPTest.AutorizarRemitoTitularType
    Private xraConductorNacional As raAFIPTest.ConductorNacionalRequestType
    Private xraconductorextranjero As raAFIPTest.ConductorExtranjeroRequestType
    Private xratransportenacional As raAFIPTest.TransporteNacionalComplexType
    Private xratransporteextranjero As raAFIPTest.TransporteExtranjeroComplexType
    Private xrareceptorextranjero As raAFIPTest.ReceptorExtranjeroComplexType
    ''' <summary>
    ''' This field is typed from the rh proxy even though it sits with the ra fields. Assignments
    ''' must use the rh type.
    ''' </summary>
    Private xraregistrarEstado As rhAFIPTest.SiNoSimpleType
    Private xraRegistrarRecepcionMercaderia() As raAFIPTest.MercaderiaOrdenCantidadType
    Private xraInformarContigencia As raAFIPTest.InformarContingenciaType
    Private xramodificarconductor As raAFIPTest.ModificarConductorType
    Private xraRealRemito As raAFIP.RemitoBaseType
    Private xraRealAutorizarRemito As raAFIP.AutorizarRemitoTitularType
    Private xraRealEmitirRemito As raAFIP.EmitirRemitoType
    Private xraRealConductorNacional As raAFIP.ConductorNacionalRequestType
    Private xraRealconductorextranjero As raAFIP.ConductorExtranjeroRequestType
    Private xraRealtransportenacional As raAFIP.TransporteNacionalComplexType
    Private xraRealtransporteextranjero As raAFIP.TransporteExtranjeroComplexType
    Private xraRealreceptornacional As raAFIP.ReceptorNacionalComplexType
    Private xraRealreceptorextranjero As raAFIP.ReceptorExtranjeroComplexType
    ''' <summary>
    ''' The Real counterpart also uses the rh proxy type, the production rhAFIP one.
    ''' </summary>
    Private xraRealregistrarEstado As rhAFIP.SiNoSimpleType
    Private xraRealRegistrarRecepcionMercaderia() As raAFIP.MercaderiaOrdenCantidadType
    Private xraRealInformarContigencia As raAFIP.InformarContingenciaType
    ''' <summary>
    ''' This reply field sits among the Real ra request fields, next to its
    ''' xraRealmodificarconductor request.
    ''' </summary>
    Private xraRealRespuestaModificarConductor As raAFIP.ModificarConductorReturnType
    Private xraRealmodificarconductor As raAFIP.ModificarConductorType
    Private xraRealRespuestaConvalidarEmisor As raAFIP.ConvalidarEmisorReturnType


    Private xrcRealRespuestaConsultarCodigosDomicilio As rcAFIP.ConsultarCodigosDomicilioReturnType
    Private xrcRealRespuestaConsultarReceptoresValidos As rcAFIP.consultarReceptoresValidosReturnType
    Private xrcRealRespuestaConsultarPuntoEmision As rcAFIP.ConsultarPuntosEmisionReturnType
    Private xrcRealRespuestaConsultarTipoComprobante As rcAFIP.ConsultarTiposComprobanteReturnType
    Private xrcRealRespuestaConsultarTipoContingencia As rcAFIP.ConsultarTiposContingenciaReturnType
    Private xrcRealRespuestaConsultarCategoriasEmisor As rcAFIP.ConsultarCategoriasEmisorReturnType
    Private xrcRealRespuestaConsultarCategoriasReceptor As rcAFIP.ConsultarCategoriasReceptorReturnType
    Private xrcRealRespuestaConsultarTipoEstado As rcAFIP.ConsultarTiposEstadoReturnType
    Private xrcRealRespuestaConsultarGrupoCarne As rcAFIP.ConsultarGruposCarneReturnType
    Private xrcRealRespuestaConsultarTipoCarne As rcAFIP.ConsultarTiposCarneReturnType
    Private xrcRealRespuestaRemito As rcAFIP.RemitoReturnType
    Private xrcRealRespuestaAutorizar As rcAFIP.AutorizarRemitoReturnType
    Private xrcRealRespuestaAnularRemito As rcAFIP.AnularRemitoReturnType
    Private xrcRealRespuestaRegistrar As rcAFIP.RegistrarRecepcionReturnType
    Private xrcRealRespuestaModificarViaje As rcAFIP.ModificarViajeReturnType
    Private xrcRealRespuestaInformarContingencia As rcAFIP.InformarContingenciaReturnType
    Private xrcRealRespuestaConsultarRemito As rcAFIP.ConsultarRemitoReturnType
    Private xrcRealRespuestaconsultarremitoImporte As rcAFIP.ConsultarRemitoImporteReturnType
    Private xrcRealrespuestaconsultarremitoemisor As rcAFIP.ConsultarRemitosReturnType
    Private xrcRealrespuestaconsultarEstadoremito As rcAFIP.ConsultarEstadosRemitoReturnType
    Private xrcRealRemito As rcAFIP.RemitoType
    Private xrcRealRemitoNoCat As rcAFIP.RemitoNoCategType
    Private xrcRealRemitoImporte As rcAFIP.RemitoImporteType
    Private xrcRealAutorizarRemito As rcAFIP.AutorizacionSimpleType
    Private xrcRealRegistrarRecepcionMercaderia() As rcAFIP.RecepcionMercaderiaType
    Private xrcRealregistrarEstado As rcAFIP.EstadoRecepcionSimpleType

    Private xrhRealautomotor As rhAFIP.AutomotorType
    Private xrhRealferroviario As rhAFIP.FerroviarioType
    Private xrhRealTransporteNacional As rhAFIP.TransporteNacionalComplexType
    Private xrhRealTransporteExtranjero As rhAFIP.TransporteExtranjeroComplexType
    Private xrhRealReceptorNacional As rhAFIP.ReceptorNacionalComplexType
    Private xrhRealReceptorNacionalNoCat As rhAFIP.ReceptorNacionalNoCategComplexType
    Private xrhRealReceptorExtranjero As rhAFIP.ReceptorExtranjeroComplexType
    Private xrhRealRespuestaConsultarCodigosDomicilio As rhAFIP.ConsultarCodigosDomicilioReturnType
    Private xrhRealRespuestaConsultarPuntoEmision As rhAFIP.ConsultarPuntosEmisionReturnType
    Private xrhRealRespuestaConsultarTipoComprobante As rhAFIP.ConsultarCodigoDescripcionReturnType
    Private xrhRealRespuestaConsultarTipoContingencia As rhAFIP.ConsultarCodigoDescripcionReturnType
    Private xrhRealrespuestaconsultarTiposEmbalaje As rhAFIP.ConsultarCodigoDescripcionReturnType
    Private xrhRealrespuestaconsultarUnidadesVenta As rhAFIP.ConsultarCodigoDescripcionReturnType
    Private xrhRealRespuestaConsultarTipoEstado As rhAFIP.ConsultarCodigoDescripcionStringReturnType
    Private xrhRealRespuestaConsultarTipoMercaderia As rhAFIP.ConsultarCodigoDescripcionReturnType
    ''' <summary>
    ''' As with the test pair, these Real rh fields take rcAFIP types, so they accept only rc
    ''' production replies.
    ''' </summary>
    Private xrhRealRespuestaConsultarGrupoCarne As rcAFIP.ConsultarGruposCarneReturnType
    Private xrhRealRespuestaConsultarTipoCarne As rcAFIP.ConsultarTiposCarneReturnType
    Private xrhRealRespuestaRemito As rhAFIP.RemitoReturnType
    Private xrhRealRespuestaAutorizar As rhAFIP.OperacionReturnType
    Private xrhRealRespuestaAnularRemito As rhAFIP.OperacionReturnType
    Private xrhRealRespuestaRegistrar As rhAFIP.OperacionReturnType
    Private xrhRealRespuestaModificarViaje As rhAFIP.OperacionReturnType
    Private xrhRealRespuestaInformarContingencia As rhAFIP.OperacionReturnType
    Private xrhRealRespuestaConsultarRemito As rhAFIP.ConsultarRemitoReturnType
    Private xrhRealrespuestaconsultarremitoemisor As rhAFIP.ConsultarRemitosReturnType
    Private xrhRealrespuestaconsultarEstadoremito As rhAFIP.ConsultarEstadosRemitoReturnType
    ''' <summary>
    ''' The Real ra replies start here and mirror the ra test replies declared earlier, using raAFIP
    ''' types.
    ''' </summary>
    Private xraRealrespuestaautorizarremito As raAFIP.AutorizarRemitoReturnType
    Private xraRealRespuestaConsultarTipoTitular As raAFIP.ConsultarCodigoDescripcionReturnType
    Private xraRealRespuestaConsultarAduana As raAFIP.ConsultarCodigoDescripcionReturnType
    Private xraRealRespuestaConsultarPais As raAFIP.ConsultarPaisesReturnType
    Private xraRealRespuestaConsultarCodigosDomicilio As raAFIP.ConsultarCodigosDomicilioReturnType
    Private xraRealRespuestaConsultarPuntoEmision As raAFIP.ConsultarPuntosEmisionReturnType
    Private xraRealRespuestaConsultarTipoComprobante As raAFIP.ConsultarTiposComprobanteReturnType
    Private xraRealRespuestaConsultarTipoContingencia As raAFIP.ConsultarCodigoDescripcionReturnType
    Private xraRealrespuestaconsultarTiposEmbalaje As raAFIP.ConsultarCodigoDescripcionReturnType
    Private xraRealrespuestaconsultarUnidadesVenta As raAFIP.ConsultarCodigoDescripcionReturnType
    Private xraRealRespuestaConsultarTipoMercaderia As raAFIP.ConsultarCodigoDescripcionReturnType
    Private xraRealRespuestaRemito As raAFIP.RemitoReturnType
    Private xraRealRespuestaInformarContingencia As raAFIP.InformarContingenciaReturnType
    Private xraRealRespuestaConsultarRemito As raAFIP.ConsultarRemitoReturnType
    Private xraRealrespuestaconsultarremitoemisor As raAFIP.ConsultarRemitosReturnType
    Private xraRealrespuestaconsultarEstadoremito As raAFIP.ConsultarEstadosRemitoReturnType
    Private xraRealRespuestaRegistrar As raAFIP.ConfirmarRecepcionMercaderiaReturnType


    ''' <summary>
    ''' The fec test fields use the fully qualified WSAFIPFEC.FECTest namespace, while the Real
    ''' fields below use afipFEC. They are distinct types, so values cannot cross between them.
    ''' </summary>
    Private xfecRespuestaConsultarTipoFormaCancelacion As WSAFIPFEC.FECTest.ConsultarCodigoDescripcionReturnType
    Private xfecRespuestaconsultarTiposMotivosRechazo As WSAFIPFEC.FECTest.ConsultarCodigoDescripcionReturnType
    Private xfecRespuestaConsultarTiposRetenciones As WSAFIPFEC.FECTest.ConsultarTiposRetencionesReturnType
    Private xfecRespuestaconsultarTiposAjustesOperacion As WSAFIPFEC.FECTest.ConsultarCodigoDescripcionReturnType
    Private xfecrespuestaconsultarCtasCtes As WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType
    Private xfecrespuestaconsultarCtasCte As WSAFIPFEC.FECTest.ConsultarCtaCteReturnType
    Private xfecrespuestaconsultarComprobante As WSAFIPFEC.FECTest.ConsultarCmpReturnType
    Private xfecRespuestaConsultarCuentasComitente As WSAFIPFEC.FECTest.ConsultarCuentasEnAgtDptoCltvReturnType
    Private xfecRespuestaconsultarObligadoRecepcion As WSAFIPFEC.FECTest.consultarObligadoRecepcionReturnType
    Private xfecRespuestaConsultarFacturasAgtDptoCltvReturnType As WSAFIPFEC.FECTest.ConsultarFacturasAgtDptoCltvReturnType
    Private xfecRespuestaOperacionFeCred As WSAFIPFEC.FECTest.OperacionFECredReturnType
    Private xfecRespuestaRechazarNotaDC As WSAFIPFEC.FECTest.RechazarNotaDCReturnType
    Private xfecRespuestaObtenerRemito As WSAFIPFEC.FECTest.ObtenerRemitosReturnType
    Private xfecRespuestaConsultarHistorialCtaCte As WSAFIPFEC.FECTest.consultarHistorialEstadosCtaCteReturnType
    Private xfecRespuestaConsultarHistorialEstadosComprobante As WSAFIPFEC.FECTest.ConsultarHistorialEstadosComprobanteReturnType
    Private xfecrespuestaConsultarMontoObligadoRecepcion As WSAFIPFEC.FECTest.ConsultarMontoObligadoRecepcionReturnType


    Private xfecRealRespuestaConsultarTipoFormaCancelacion As afipFEC.ConsultarCodigoDescripcionReturnType
    Private xfecRealRespuestaconsultarTiposMotivosRechazo As afipFEC.ConsultarCodigoDescripcionReturnType
    Private xfecRealRespuestaConsultarTiposRetenciones As afipFEC.ConsultarTiposRetencionesReturnType
    Private xfecRealRespuestaconsultarTiposAjustesOperacion As afipFEC.ConsultarCodigoDescripcionReturnType
    Private xfecRealrespuestaconsultarCtasCtes As afipFEC.ConsultarCtasCtesReturnType
    Private xfecRealrespuestaconsultarCtasCte As afipFEC.ConsultarCtaCteReturnType
    Private xfecRealrespuestaconsultarComprobante As afipFEC.ConsultarCmpReturnType
    Private xfecRealRespuestaConsultarCuentasComitente As afipFEC.ConsultarCuentasEnAgtDptoCltvReturnType
    Private xfecRealRespuestaconsultarObligadoRecepcion As afipFEC.consultarObligadoRecepcionReturnType
    Private xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType As afipFEC.ConsultarFacturasAgtDptoCltvReturnType
    Private xfecRealRespuestaOperacionFeCred As afipFEC.OperacionFECredReturnType
    Private xfecRealRespuestaRechazarNotaDC As afipFEC.RechazarNotaDCReturnType
    Private xfecRealRespuestaObtenerRemito As afipFEC.ObtenerRemitosReturnType
    Private xfecRealRespuestaConsultarHistorialCtaCte As afipFEC.consultarHistorialEstadosCtaCteReturnType
    Private xfecRealRespuestaConsultarHistorialEstadosComprobante As afipFEC.ConsultarHistorialEstadosComprobanteReturnType
    Private xfecRealrespuestaConsultarMontoObligadoRecepcion As afipFEC.ConsultarMontoObligadoRecepcionReturnType

    ''' <summary>
    ''' xfecrealagente and xfecrealsca are typed from afipFEC, so they accept only production proxy
    ''' values.
    ''' </summary>
    Private xfecrealagente As afipFEC.InfoAgtDptoCltvType
    Private xfecrealsca As afipFEC.InfoSCAType

    ''' <summary>
    ''' xfecAceptarCtaCte and xfecRealAceptarCtaCte have different types. A value built for test
    ''' mode cannot be assigned to the Real field.
    ''' </summary>
    Private xfecAceptarCtaCte As xAceptarCtaCte
    Private xfecRealAceptarCtaCte As xRealAceptarCtaCte

    Private xtRespuestaConsultarCodigosItemTurismo As turismoTest.ConsultarCodigosItemTurismoReturnType
    Private xtRespuestaConsultarComprobante As turismoTest.ConsultarComprobanteReturnType
    Private xtRespuestaConsultarCondicionesIVA As turismoTest.ConsultarCondicionesIVAReturnType
    Private xtRespuestaConsultarCotizacion As turismoTest.ConsultarCotizacionReturnType
    Private xtRespuestaConsultarCuitPaises As turismoTest.ConsultarCuitPaisesReturnType
    Private xtRespuestaConsultarFormasPago As turismoTest.ConsultarFormasPagoReturnType
    Private xtRespuestaConsultarMonedas As turismoTest.ConsultarMonedasReturnType
    Private xtRespuestaConsultarNovedades As turismoTest.ConsultarNovedadesReturnType
    Private xtRespuestaConsultarPaises As turismoTest.ConsultarPaisesReturnType
    Private xtRespuestaConsultarPuntosVenta As turismoTest.ConsultarPuntosVentaReturnType
    Private xtRespuestaConsultarRelacionEmisorReceptor As turismoTest.ConsultarRelacionEmisorReceptorReturnType
    Private xtRespuestaConsultarTiposComprobantes As turismoTest.ConsultarTiposComprobantesReturnType
    Private xtRespuestaConsultarTiposCuenta As turismoTest.ConsultarTiposCuentaReturnType
    Private xtRespuestaConsultarTiposDatosAdicionales As turismoTest.ConsultarTiposDatosAdicionalesReturnType
    Private xtRespuestaConsultarTiposDocumento As turismoTest.ConsultarTiposDocumentoReturnType
    Private xtRespuestaConsultarTiposItem As turismoTest.ConsultarTiposItemReturnType
    Private xtRespuestaConsultarTiposIVA As turismoTest.ConsultarTiposIVAReturnType
    Private xtRespuestaConsultarConsultarTiposTarjeta As turismoTest.ConsultarTiposTarjetaReturnType
    Private xtRespuestaConsultarConsultarTiposTributo As turismoTest.ConsultarTiposTributoReturnType
    Private xtRespuestaConsultarUltimoComprobanteAutorizado As turismoTest.ConsultarUltimoComprobanteAutorizadoReturnType
    ''' <summary>
    ''' The turismo request and reply pair for authorising a voucher follows the catalogue replies.
    ''' Their Real counterparts are the last two turismo lines below.
    ''' </summary>
    Private xtrespuestacomprobante As turismoTest.AutorizarComprobanteReturnType
    Private xtcomprobante As turismoTest.ComprobanteType


    Private xtRealRespuestaConsultarCodigosItemTurismo As turismo.ConsultarCodigosItemTurismoReturnType
    Private xtRealRespuestaConsultarComprobante As turismo.ConsultarComprobanteReturnType
    Private xtRealRespuestaConsultarCondicionesIVA As turismo.ConsultarCondicionesIVAReturnType
    Private xtRealRespuestaConsultarCotizacion As turismo.ConsultarCotizacionReturnType
    Private xtRealRespuestaConsultarCuitPaises As turismo.ConsultarCuitPaisesReturnType
    Private xtRealRespuestaConsultarFormasPago As turismo.ConsultarFormasPagoReturnType
    Private xtRealRespuestaConsultarMonedas As turismo.ConsultarMonedasReturnType
    Private xtRealRespuestaConsultarNovedades As turismo.ConsultarNovedadesReturnType
    Private xtRealRespuestaConsultarPaises As turismo.ConsultarPaisesReturnType
    Private xtRealRespuestaConsultarPuntosVenta As turismo.ConsultarPuntosVentaReturnType
    Private xtRealRespuestaConsultarRelacionEmisorReceptor As turismo.ConsultarRelacionEmisorReceptorReturnType
    Private xtRealRespuestaConsultarTiposComprobantes As turismo.ConsultarTiposComprobantesReturnType
    Private xtRealRespuestaConsultarTiposCuenta As turismo.ConsultarTiposCuentaReturnType
    Private xtRealRespuestaConsultarTiposDatosAdicionales As turismo.ConsultarTiposDatosAdicionalesReturnType
    Private xtRealRespuestaConsultarTiposDocumento As turismo.ConsultarTiposDocumentoReturnType
    Private xtRealRespuestaConsultarTiposItem As turismo.ConsultarTiposItemReturnType
    Private xtRealRespuestaConsultarTiposIVA As turismo.ConsultarTiposIVAReturnType
    Private xtRealRespuestaConsultarConsultarTiposTarjeta As turismo.ConsultarTiposTarjetaReturnType
    Private xtRealRespuestaConsultarConsultarTiposTributo As turismo.ConsultarTiposTributoReturnType
    Private xtRealRespuestaConsultarUltimoComprobanteAutorizado As turismo.ConsultarUltimoComprobanteAutorizadoReturnType
    Private xtRealrespuestacomprobante As turismo.AutorizarComprobanteReturnType
    Private xtRealcomprobante As turismo.ComprobanteType

    ''' <summary>
    ''' These have the same types as lsgRespuestaAjuste and lsgRespuestaAjusteReal declared earlier.
    ''' The two pairs are separate fields, so a value stored in one pair is not visible through the
    ''' other.
    ''' </summary>
    Private xlsgRespustaAjuste As lpgAFIPTest.LsgAjustarXCoeContratoReturnType
    Private xlgRespuestaAjusteReal As lpgAFIP.LsgAjustarXCoeContratoReturnType

    Private xlpgRespuestaCGAutorizarReal As lpgAFIP.CgAutorizarReturnType
    Private xlpgRespuestaCGConsultarReal As lpgAFIP.CgConsultarReturnType
    Private xlpgRespuestaCGSolicitarAnulacionReal As lpgAFIP.CgSolicitarAnulacionReturnType
    Private xlpgRespuestaCGBuscarCTGReal As lpgAFIP.CgBuscarCtgReturnType
    Private xlpgRespuestaCgBuscarCertConSaldoDisponibleReal As lpgAFIP.CgBuscarCertConSaldoDisponibleReturnType


    ''' <summary>
    ''' This is Nothing until sized. COE values are kept as Long.
    ''' </summary>
    Private ilpgCOE() As Long
    ''' <summary>
    ''' Debit and credit share the lpgAjuste type and differ only by field name.
    ''' </summary>
    Private xlpgDebito As lpgAjuste
    Private xlpgCredito As lpgAjuste

    Private ixerrcode As Integer
    Private strxerrmsg As String
    ''' <summary>
    ''' The x reply rate is a Double, and its date is kept as a String rather than a Date.
    ''' </summary>
    Private nxRespuestaMonedaCtz As Double
    Private strxRespuestaMonedaCtzFecha As String

    'wscdc

    Private iccListaItemCantidad As Integer
    Private iccErrorItemCantidad As Integer
    Private accLista() As ccLista
    Private accErrores() As ccError
    ''' <summary>
    ''' The cc request and reply are single objects rather than arrays. The list and error arrays
    ''' beside them carry their own counts.
    ''' </summary>
    Private xccRespuesta As ccRespuesta
    Private xccPedido As ccPedido

    Private xsriCertificado As WSAFIPFEC.sri.certificado
    Private xsriCertificadoAnulacion As WSAFIPFEC.sri.certificadoAnulacion
    ''' <summary>
    ''' The sri replies are kept as plain strings, not typed objects, so any parsing happens
    ''' wherever they are read.
    ''' </summary>
    Private xsriRespueta As String
    Private xsriRespuestaAnulacion As String

    ''' <summary>
    ''' Unlike the other test and Real pairs, the real sri fields use the same WSAFIPFEC.sri types
    ''' as the test ones, so values can be assigned between them directly.
    ''' </summary>
    Private xsrirealCertificado As WSAFIPFEC.sri.certificado
    Private xsrirealCertificadoAnulacion As WSAFIPFEC.sri.certificadoAnulacion
    Private xsrirealRespueta As String
    Private xsrirealRespuestaAnulacion As String

    'Para wscpe
    Private xcpeConsultarProvinciasRespuesta As WSAFIPFEC.CPETest.ConsultarProvinciasRespuesta
    Private xcpeConsultarTiposGranoRespuesta As WSAFIPFEC.CPETest.ConsultarTiposGranoRespuesta
    Private xcpeConsultarLocalidadesPorProvincia As WSAFIPFEC.CPETest.ConsultarLocalidadesPorProvinciaRespuesta
    Private xcpeDetalleAutomotorRespuesta As WSAFIPFEC.CPETest.DetalleAutomotorRespuesta
    Private xcpeDetalleFerroviarioRespuesta As WSAFIPFEC.CPETest.DetalleFerroviariaRespuesta
    Private xcpeCartaPorteFerroviarioResumenRespuesta As WSAFIPFEC.CPETest.CartaPorteFerroviariaResumenRespuesta
    Private xcpeCartaPorteRespuesta As WSAFIPFEC.CPETest.CartaPorteRespuesta
    Private xcpeCerrarContingenciaFerroviariaSolicitud As WSAFIPFEC.CPETest.CerrarContingenciaFerroviariaSolicitud
    Private xcpeAnularCPESolicitud As WSAFIPFEC.CPETest.AnularCPESolicitud
    Private xcpeNuevoDestinoDestinatarioFerroviariaSolicitud As WSAFIPFEC.CPETest.NuevoDestinoDestinatarioFerroviariaSolicitud
    Private xcpeNuevoDestinoDestinatarioAutmotorSolicitud As WSAFIPFEC.CPETest.NuevoDestinoDestinatarioAutomotorSolicitud
    Private xcpeRegresoOrigenAutomotorSolicitud As WSAFIPFEC.CPETest.RegresoOrigenAutomotorSolicitud
    Private xcpeRegresoOrigenFerroviarioSolicitud As WSAFIPFEC.CPETest.RegresoOrigenFerroviariaSolicitud
    Private xcpeConfirmarArriboSolicitud As WSAFIPFEC.CPETest.ConfirmarArriboSolicitud
    Private xcpeConfirmacionAutomotorSolicitud As WSAFIPFEC.CPETest.ConfirmacionAutomotorSolicitud
    Private xcpeConfirmacionFerroviariaSolicitud As WSAFIPFEC.CPETest.ConfirmacionFerroviariaSolicitud
    Private xcpeRechazoCPESolicitud As WSAFIPFEC.CPETest.RechazoCPESolicitud
    Private xcpeDesvioAutomotorSolicitud As WSAFIPFEC.CPETest.DesvioAutomotorSolicitud
    Private xcpeDesvioFereviarioSolicitud As WSAFIPFEC.CPETest.DesvioFerroviariaSolicitud
    Private xcpeDescargadoDestinoCPESolicitud As WSAFIPFEC.CPETest.DescargadoDestinoCPESolicitud
    Private xcpeEditarActivaAutomotorSolicitud As WSAFIPFEC.CPETest.EditarActivaAutomotorSolicitud
    Private xcpeEditarCPEConfirmadaAutomotorSolicitud As WSAFIPFEC.CPETest.EditarCPEConfirmadaAutomotorSolicitud
    Private xcpeEditarCPEConfirmadaFerroviariaSolicitud As WSAFIPFEC.CPETest.EditarCPEConfirmadaFerroviariaSolicitud
    Private xcpeEditarActivaFerroviariaSolicitud As WSAFIPFEC.CPETest.EditarActivaFerroviariaSolicitud
    Private xcpeConsultarPlantasRespuesta As WSAFIPFEC.CPETest.ConsultarPlantasRespuesta
    Private xcpeConsultarCPEPPendientesDeResolucionRespuesta As WSAFIPFEC.CPETest.ConsultarCPEPPendientesDeResolucionRespuesta
    Private xcpeConsultarCPEPorDestinoRespuesta As WSAFIPFEC.CPETest.ConsultarCPEPorDestinoRespuesta
    Private xcpeAutorizarAutomotorSolicitud As WSAFIPFEC.CPETest.AutorizarAutomotorSolicitud
    Private xcpeAutorizarFerroviarioSolicitud As WSAFIPFEC.CPETest.AutorizarFerroviariaSolicitud
    Private xcpeInformarContingenciaSolicitud As WSAFIPFEC.CPETest.InformarContingenciaSolicitud
    Private xcpeConsultarLocalidadesProductorRespuesta As WSAFIPFEC.CPETest.ConsultarLocalidadesProductorRespuesta
    Private xcpeConsultarDomiciliosPorCUITRespuesta As WSAFIPFEC.CPETest.ConsultarDomiciliosPorCUITRespuesta
    Private xcpeConsultarUnidadesMedidaRespuesta As WSAFIPFEC.CPETest.ConsultarUnidadesMedidaRespuesta
    Private xcpeConsultarTiposEmbalajeRespuesta As WSAFIPFEC.CPETest.ConsultarTiposEmbalajeRespuesta
    'Para wscpe2

    Private xcpe2ConsultarProvinciasRespuesta As WSAFIPFEC.CPE2TEST.ConsultarProvinciasRespuesta
    Private xcpe2ConsultarTiposGranoRespuesta As WSAFIPFEC.CPE2TEST.ConsultarTiposGranoRespuesta
    Private xcpe2ConsultarLocalidadesPorProvincia As WSAFIPFEC.CPE2TEST.ConsultarLocalidadesPorProvinciaRespuesta
    Private xcpe2DetalleAutomotorRespuesta As WSAFIPFEC.CPE2TEST.DetalleAutomotorRespuesta
    Private xcpe2DetalleFerroviarioRespuesta As WSAFIPFEC.CPE2TEST.DetalleFerroviariaRespuesta
    Private xcpe2CartaPorteFerroviarioResumenRespuesta As WSAFIPFEC.CPE2TEST.CartaPorteFerroviariaResumenRespuesta
    Private xcpe2CartaPorteRespuesta As WSAFIPFEC.CPE2TEST.CartaPorteRespuesta
    Private xcpe2CerrarContingenciaFerroviariaSolicitud As WSAFIPFEC.CPE2TEST.CerrarContingenciaFerroviariaSolicitud
    Private xcpe2AnularcpeSolicitud As WSAFIPFEC.CPE2TEST.AnularCPESolicitud
    Private xcpe2NuevoDestinoDestinatarioFerroviariaSolicitud As WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioFerroviariaSolicitud
    Private xcpe2NuevoDestinoDestinatarioAutmotorSolicitud As WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioAutomotorSolicitud
    Private xcpe2RegresoOrigenAutomotorSolicitud As WSAFIPFEC.CPE2TEST.RegresoOrigenAutomotorSolicitud
    Private xcpe2RegresoOrigenFerroviarioSolicitud As WSAFIPFEC.CPE2TEST.RegresoOrigenFerroviariaSolicitud
    Private xcpe2ConfirmarArriboSolicitud As WSAFIPFEC.CPE2TEST.ConfirmarArriboSolicitud
    Private xcpe2ConfirmacionAutomotorSolicitud As WSAFIPFEC.CPE2TEST.ConfirmacionAutomotorSolicitud
    Private xcpe2ConfirmacionFerroviariaSolicitud As WSAFIPFEC.CPE2TEST.ConfirmacionFerroviariaSolicitud
    Private xcpe2RechazocpeSolicitud As WSAFIPFEC.CPE2TEST.RechazoCPESolicitud
    Private xcpe2DesvioAutomotorSolicitud As WSAFIPFEC.CPE2TEST.DesvioAutomotorSolicitud
    Private xcpe2DesvioFereviarioSolicitud As WSAFIPFEC.CPE2TEST.DesvioFerroviariaSolicitud
    Private xcpe2DescargadoDestinocpeSolicitud As WSAFIPFEC.CPE2TEST.DescargadoDestinoCPESolicitud
    Private xcpe2EditarActivaAutomotorSolicitud As WSAFIPFEC.CPE2TEST.EditarActivaAutomotorSolicitud
    Private xcpe2EditarcpeConfirmadaAutomotorSolicitud As WSAFIPFEC.CPE2TEST.EditarCPEConfirmadaAutomotorSolicitud
    Private xcpe2EditarcpeConfirmadaFerroviariaSolicitud As WSAFIPFEC.CPE2TEST.EditarCPEConfirmadaFerroviariaSolicitud
    Private xcpe2EditarActivaFerroviariaSolicitud As WSAFIPFEC.CPE2TEST.EditarActivaFerroviariaSolicitud
    Private xcpe2ConsultarPlantasRespuesta As WSAFIPFEC.CPE2TEST.ConsultarPlantasRespuesta
    Private xcpe2ConsultarcpePPendientesDeResolucionRespuesta As WSAFIPFEC.CPE2TEST.ConsultarCPEPPendientesDeResolucionRespuesta
    Private xcpe2ConsultarcpePorDestinoRespuesta As WSAFIPFEC.CPE2TEST.ConsultarCPEPorDestinoRespuesta
    Private xcpe2AutorizarAutomotorSolicitud As WSAFIPFEC.CPE2TEST.AutorizarAutomotorSolicitud
    Private xcpe2AutorizarFerroviarioSolicitud As WSAFIPFEC.CPE2TEST.AutorizarFerroviariaSolicitud
    Private xcpe2InformarContingenciaSolicitud As WSAFIPFEC.CPE2TEST.InformarContingenciaSolicitud
    Private xcpe2ConsultarLocalidadesProductorRespuesta As WSAFIPFEC.CPE2TEST.ConsultarLocalidadesProductorRespuesta
    Private xcpe2consultarDerviadosGranarios As WSAFIPFEC.CPE2TEST.ConsultarDerivadosGranariosRespuesta
    Private xcpe2DetalleEmisionDestinoDGRespuesta As WSAFIPFEC.CPE2TEST.DetalleEmisionDestinoDGRespuesta
    Private xcpe2ConsultarDomiciliosPorCUITRespuesta As WSAFIPFEC.CPE2TEST.ConsultarDomiciliosPorCUITRespuesta
    Private xcpe2ConsultarUnidadesMedidaRespuesta As WSAFIPFEC.CPE2TEST.ConsultarUnidadesMedidaRespuesta
    Private xcpe2ConsultarTiposEmbalajeRespuesta As WSAFIPFEC.CPE2TEST.ConsultarTiposEmbalajeRespuesta

    'Para Derivados granarios.
    Private xcpe2DetalleAutomotorDGRespuesta As WSAFIPFEC.CPE2TEST.DetalleAutomotorDGRespuesta
    Private xcpe2DetalleferroviarioDGRespuesta As WSAFIPFEC.CPE2TEST.DetalleFerroviariaDGRespuesta
    Private xcpe2CerrarContingenciaferroviariaDGSolicitud As WSAFIPFEC.CPE2TEST.CerrarContingenciaEmisionDestinoDGSolicitud
    Private xcpe2NuevoDestinoDestinatarioferroviariaDGSolicitud As WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioFerroviariaDGSolicitud
    Private xcpe2NuevoDestinoDestinatarioAutmotorDGSolicitud As WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioAutomotorDGSolicitud
    Private xcpe2RegresoOrigenAutomotorDGSolicitud As WSAFIPFEC.CPE2TEST.RegresoOrigenAutomotorDGSolicitud
    Private xcpe2RegresoOrigenferroviarioGSolicitud As WSAFIPFEC.CPE2TEST.RegresoOrigenFerroviariaDGSolicitud
    Private xcpe2ConfirmacionAutomotorDGSolicitud As WSAFIPFEC.CPE2TEST.ConfirmacionAutomotorDGSolicitud
    Private xcpe2ConfirmacionferroviariaDGSolicitud As WSAFIPFEC.CPE2TEST.ConfirmacionFerroviariaDGSolicitud
    Private xcpe2DesvioAutomotorDGSolicitud As WSAFIPFEC.CPE2TEST.DesvioAutomotorDGSolicitud
    Private xcpe2DesvioFereviarioDGSolicitud As WSAFIPFEC.CPE2TEST.DesvioFerroviariaDGSolicitud
    Private xcpe2AutorizarAutomotorDGSolicitud As WSAFIPFEC.CPE2TEST.AutorizarAutomotorDGSolicitud
    Private xcpe2AutorizarferroviarioGSolicitud As WSAFIPFEC.CPE2TEST.AutorizarFerroviariaDGSolicitud
    Private xcpe2ConsultarPlantasDGRespuesta As WSAFIPFEC.CPE2TEST.ConsultarPlantasDGRespuesta
    Private xcpe2RechazarEmisionDestinoDG As WSAFIPFEC.CPE2TEST.RechazarEmisionDestinoDGSolicitud
    Private xcpe2RechazarEmisionDG As WSAFIPFEC.CPE2TEST.RechazarEmisionDGSolicitud
    Private xcpe2RegresoOrigenEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2TEST.RegresoOrigenEmisionDestinoDGSolicitud
    Private xcpe2NuevoDestinoDestinatarioEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioEmisionDestinoDGSolicitud
    Private xcpe2descargadoDestinoCPEEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2TEST.DescargadoDestinoCPEEmisionDestinoDGSolicitud
    Private xcpe2AutorizarEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2TEST.AutorizarEmisionDestinoDGSolicitud
    Private xcpe2AceptarEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2TEST.AceptarEmisionDestinoDGSolicitud
    Private xcpe2AceptarEmisionDGSolicitud As WSAFIPFEC.CPE2TEST.AceptarEmisionDGSolicitud
    Private xcpe2AnularCPEEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2TEST.AnularCPEEmisionDestinoDGSolicitud
    Private xcpe2ConsultarCPEDGPendienteActivacionRespuesta As WSAFIPFEC.CPE2TEST.ConsultarCPEDGPendienteActivacionRespuesta
    Private xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta As WSAFIPFEC.CPE2TEST.ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta
    Private xcpe2EditarActivaDGAutomotorSolicitud As WSAFIPFEC.CPE2TEST.EditarActivaDGAutomotorSolicitud

    'Para wscpeREAL

    Private xcpeRealConsultarProvinciasRespuesta As WSAFIPFEC.CPE.ConsultarProvinciasRespuesta
    Private xcpeRealConsultarTiposGranoRespuesta As WSAFIPFEC.CPE.ConsultarTiposGranoRespuesta
    Private xcpeRealConsultarLocalidadesPorProvincia As WSAFIPFEC.CPE.ConsultarLocalidadesPorProvinciaRespuesta
    Private xcpeRealDetalleAutomotorRespuesta As WSAFIPFEC.CPE.DetalleAutomotorRespuesta
    Private xcpeRealDetalleFerroviarioRespuesta As WSAFIPFEC.CPE.DetalleFerroviariaRespuesta
    Private xcpeRealCartaPorteFerroviarioResumenRespuesta As WSAFIPFEC.CPE.CartaPorteFerroviariaResumenRespuesta
    Private xcpeRealCartaPorteRespuesta As WSAFIPFEC.CPE.CartaPorteRespuesta
    Private xcpeRealCerrarContingenciaFerroviariaSolicitud As WSAFIPFEC.CPE.CerrarContingenciaFerroviariaSolicitud
    Private xcpeRealAnularCPESolicitud As WSAFIPFEC.CPE.AnularCPESolicitud
    Private xcpeRealNuevoDestinoDestinatarioFerroviariaSolicitud As WSAFIPFEC.CPE.NuevoDestinoDestinatarioFerroviariaSolicitud
    Private xcpeRealNuevoDestinoDestinatarioAutmotorSolicitud As WSAFIPFEC.CPE.NuevoDestinoDestinatarioAutomotorSolicitud
    Private xcpeRealRegresoOrigenAutomotorSolicitud As WSAFIPFEC.CPE.RegresoOrigenAutomotorSolicitud
    Private xcpeRealRegresoOrigenFerroviarioSolicitud As WSAFIPFEC.CPE.RegresoOrigenFerroviariaSolicitud
    Private xcpeRealConfirmarArriboSolicitud As WSAFIPFEC.CPE.ConfirmarArriboSolicitud
    Private xcpeRealConfirmacionAutomotorSolicitud As WSAFIPFEC.CPE.ConfirmacionAutomotorSolicitud
    Private xcpeRealConfirmacionFerroviariaSolicitud As WSAFIPFEC.CPE.ConfirmacionFerroviariaSolicitud
    Private xcpeRealEditarCPEConfirmadaAutomotorSolicitud As WSAFIPFEC.CPE.EditarCPEConfirmadaAutomotorSolicitud
    Private xcpeRealEditarCPEConfirmadaFerroviariaSolicitud As WSAFIPFEC.CPE.EditarCPEConfirmadaFerroviariaSolicitud
    Private xcpeRealRechazoCPESolicitud As WSAFIPFEC.CPE.RechazoCPESolicitud
    Private xcpeRealDesvioAutomotorSolicitud As WSAFIPFEC.CPE.DesvioAutomotorSolicitud
    Private xcpeRealDesvioFereviarioSolicitud As WSAFIPFEC.CPE.DesvioFerroviariaSolicitud
    Private xcpeRealDescargadoDestinoCPESolicitud As WSAFIPFEC.CPE.DescargadoDestinoCPESolicitud
    Private xcpeRealEditarActivaAutomotorSolicitud As WSAFIPFEC.CPE.EditarActivaAutomotorSolicitud
    Private xcpeRealEditarActivaFerroviariaSolicitud As WSAFIPFEC.CPE.EditarActivaFerroviariaSolicitud
    Private xcpeRealConsultarPlantasRespuesta As WSAFIPFEC.CPE.ConsultarPlantasRespuesta
    Private xcpeRealConsultarCPEPPendientesDeResolucionRespuesta As WSAFIPFEC.CPE.ConsultarCPEPPendientesDeResolucionRespuesta
    Private xcpeRealConsultarCPEPorDestinoRespuesta As WSAFIPFEC.CPE.ConsultarCPEPorDestinoRespuesta
    Private xcpeRealAutorizarAutomotorSolicitud As WSAFIPFEC.CPE.AutorizarAutomotorSolicitud
    Private xcpeRealAutorizarFerroviarioSolicitud As WSAFIPFEC.CPE.AutorizarFerroviariaSolicitud
    Private xcpeRealInformarContingenciaSolicitud As WSAFIPFEC.CPE.InformarContingenciaSolicitud
    Private xcpeRealConsultarLocalidadesProductorRespuesta As WSAFIPFEC.CPE.ConsultarLocalidadesProductorRespuesta
    Private xcpeRealConsultarDomiciliosPorCUITRespuesta As WSAFIPFEC.CPE.ConsultarDomiciliosPorCUITRespuesta
    Private xcpeRealConsultarUnidadesMedidaRespuesta As WSAFIPFEC.CPE.ConsultarUnidadesMedidaRespuesta
    Private xcpeRealConsultarTiposEmbalajeRespuesta As WSAFIPFEC.CPE.ConsultarTiposEmbalajeRespuesta
    ''' <summary>
    ''' The cpe2 production fields start here with no separating comment and use WSAFIPFEC.CPE2
    ''' types.
    ''' </summary>
    Private xcpe2RealConsultarProvinciasRespuesta As WSAFIPFEC.CPE2.ConsultarProvinciasRespuesta
    Private xcpe2RealConsultarTiposGranoRespuesta As WSAFIPFEC.CPE2.ConsultarTiposGranoRespuesta
    Private xcpe2RealConsultarLocalidadesPorProvincia As WSAFIPFEC.CPE2.ConsultarLocalidadesPorProvinciaRespuesta
    Private xcpe2RealDetalleAutomotorRespuesta As WSAFIPFEC.CPE2.DetalleAutomotorRespuesta
    Private xcpe2RealDetalleFerroviarioRespuesta As WSAFIPFEC.CPE2.DetalleFerroviariaRespuesta
    Private xcpe2RealCartaPorteFerroviarioResumenRespuesta As WSAFIPFEC.CPE2.CartaPorteFerroviariaResumenRespuesta
    Private xcpe2RealCartaPorteRespuesta As WSAFIPFEC.CPE2.CartaPorteRespuesta
    Private xcpe2RealCerrarContingenciaFerroviariaSolicitud As WSAFIPFEC.CPE2.CerrarContingenciaFerroviariaSolicitud
    Private xcpe2RealAnularcpeSolicitud As WSAFIPFEC.CPE2.AnularCPESolicitud
    Private xcpe2RealNuevoDestinoDestinatarioFerroviariaSolicitud As WSAFIPFEC.CPE2.NuevoDestinoDestinatarioFerroviariaSolicitud
    Private xcpe2RealNuevoDestinoDestinatarioAutmotorSolicitud As WSAFIPFEC.CPE2.NuevoDestinoDestinatarioAutomotorSolicitud
    Private xcpe2RealRegresoOrigenAutomotorSolicitud As WSAFIPFEC.CPE2.RegresoOrigenAutomotorSolicitud
    Private xcpe2RealRegresoOrigenFerroviarioSolicitud As WSAFIPFEC.CPE2.RegresoOrigenFerroviariaSolicitud
    Private xcpe2RealConfirmarArriboSolicitud As WSAFIPFEC.CPE2.ConfirmarArriboSolicitud
    Private xcpe2RealConfirmacionAutomotorSolicitud As WSAFIPFEC.CPE2.ConfirmacionAutomotorSolicitud
    Private xcpe2RealConfirmacionFerroviariaSolicitud As WSAFIPFEC.CPE2.ConfirmacionFerroviariaSolicitud
    Private xcpe2RealEditarcpeConfirmadaAutomotorSolicitud As WSAFIPFEC.CPE2.EditarCPEConfirmadaAutomotorSolicitud
    Private xcpe2RealEditarcpeConfirmadaFerroviariaSolicitud As WSAFIPFEC.CPE2.EditarCPEConfirmadaFerroviariaSolicitud
    Private xcpe2RealRechazocpeSolicitud As WSAFIPFEC.CPE2.RechazoCPESolicitud
    Private xcpe2RealDesvioAutomotorSolicitud As WSAFIPFEC.CPE2.DesvioAutomotorSolicitud
    Private xcpe2RealDesvioFereviarioSolicitud As WSAFIPFEC.CPE2.DesvioFerroviariaSolicitud
    Private xcpe2RealDescargadoDestinocpeSolicitud As WSAFIPFEC.CPE2.DescargadoDestinoCPESolicitud
    Private xcpe2RealEditarActivaAutomotorSolicitud As WSAFIPFEC.CPE2.EditarActivaAutomotorSolicitud
    Private xcpe2RealEditarActivaFerroviariaSolicitud As WSAFIPFEC.CPE2.EditarActivaFerroviariaSolicitud
    Private xcpe2RealConsultarPlantasRespuesta As WSAFIPFEC.CPE2.ConsultarPlantasRespuesta
    Private xcpe2RealConsultarcpePPendientesDeResolucionRespuesta As WSAFIPFEC.CPE2.ConsultarCPEPPendientesDeResolucionRespuesta
    Private xcpe2RealConsultarcpePorDestinoRespuesta As WSAFIPFEC.CPE2.ConsultarCPEPorDestinoRespuesta
    Private xcpe2RealAutorizarAutomotorSolicitud As WSAFIPFEC.CPE2.AutorizarAutomotorSolicitud
    Private xcpe2RealAutorizarFerroviarioSolicitud As WSAFIPFEC.CPE2.AutorizarFerroviariaSolicitud
    Private xcpe2RealInformarContingenciaSolicitud As WSAFIPFEC.CPE2.InformarContingenciaSolicitud
    Private xcpe2RealConsultarLocalidadesProductorRespuesta As WSAFIPFEC.CPE2.ConsultarLocalidadesProductorRespuesta
    Private xcpe2RealDetalleEmisionDestinoDGRespuesta As WSAFIPFEC.CPE2.DetalleEmisionDestinoDGRespuesta
    Private xcpe2RealEditarActivaDGAutomotorSolicitud As WSAFIPFEC.CPE2.EditarActivaDGAutomotorSolicitud
    Private xcpe2RealConsultarDomiciliosPorCUITRespuesta As WSAFIPFEC.CPE2.ConsultarDomiciliosPorCUITRespuesta
    Private xcpe2RealConsultarUnidadesMedidaRespuesta As WSAFIPFEC.CPE2.ConsultarUnidadesMedidaRespuesta
    Private xcpe2RealConsultarTiposEmbalajeRespuesta As WSAFIPFEC.CPE2.ConsultarTiposEmbalajeRespuesta
    'Para Derivados Granarios.
    Private xcpe2RealDetalleautomotorDGRespuesta As WSAFIPFEC.CPE2.DetalleAutomotorDGRespuesta
    Private xcpe2RealDetalleFerroviarioDGRespuesta As WSAFIPFEC.CPE2.DetalleFerroviariaDGRespuesta
    Private xcpe2RealNuevoDestinoDestinatarioFerroviariaDGSolicitud As WSAFIPFEC.CPE2.NuevoDestinoDestinatarioFerroviariaDGSolicitud
    Private xcpe2RealNuevoDestinoDestinatarioAutmotorDGSolicitud As WSAFIPFEC.CPE2.NuevoDestinoDestinatarioAutomotorDGSolicitud
    Private xcpe2RealRegresoOrigenautomotorDGSolicitud As WSAFIPFEC.CPE2.RegresoOrigenAutomotorDGSolicitud
    Private xcpe2RealRegresoOrigenFerroviariodgSolicitud As WSAFIPFEC.CPE2.RegresoOrigenFerroviariaDGSolicitud
    Private xcpe2RealConfirmacionautomotorDGSolicitud As WSAFIPFEC.CPE2.ConfirmacionAutomotorDGSolicitud
    Private xcpe2RealConfirmacionFerroviariaDGSolicitud As WSAFIPFEC.CPE2.ConfirmacionFerroviariaDGSolicitud
    Private xcpe2RealDesvioautomotorDGSolicitud As WSAFIPFEC.CPE2.DesvioAutomotorDGSolicitud
    Private xcpe2RealDesvioFereviarioDGSolicitud As WSAFIPFEC.CPE2.DesvioFerroviariaDGSolicitud
    Private xcpe2RealAutorizarautomotorDGSolicitud As WSAFIPFEC.CPE2.AutorizarAutomotorDGSolicitud
    Private xcpe2RealAutorizarFerroviarioDGSolicitud As WSAFIPFEC.CPE2.AutorizarFerroviariaDGSolicitud
    Private xcpe2RealConsultarPlantasDGRespuesta As WSAFIPFEC.CPE2.ConsultarPlantasDGRespuesta
    Private xcpe2RealconsultarDerviadosGranarios As WSAFIPFEC.CPE2.ConsultarDerivadosGranariosRespuesta
    Private xcpe2RealRechazarEmisionDestinoDG As WSAFIPFEC.CPE2.RechazarEmisionDestinoDGSolicitud
    Private xcpe2RealRechazarEmisionDG As WSAFIPFEC.CPE2.RechazarEmisionDGSolicitud
    Private xcpe2RealRegresoOrigenEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2.RegresoOrigenEmisionDestinoDGSolicitud
    Private xcpe2RealNuevoDestinoDestinatarioEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2.NuevoDestinoDestinatarioEmisionDestinoDGSolicitud
    Private xcpe2RealdescargadoDestinoCPEEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2.DescargadoDestinoCPEEmisionDestinoDGSolicitud
    Private xcpe2RealAutorizarEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2.AutorizarEmisionDestinoDGSolicitud
    Private xcpe2RealAceptarEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2.AceptarEmisionDestinoDGSolicitud
    Private xcpe2RealAceptarEmisionDGSolicitud As WSAFIPFEC.CPE2.AceptarEmisionDGSolicitud
    Private xcpe2RealAnularCPEEmisionDestinoDGSolicitud As WSAFIPFEC.CPE2.AnularCPEEmisionDestinoDGSolicitud
    Private xcpe2RealConsultarCPEDGPendienteActivacionRespuesta As WSAFIPFEC.CPE2.ConsultarCPEDGPendienteActivacionRespuesta
    ''' <summary>
    ''' Like the others in this block, this last field is Nothing until a reply is assigned to it.
    ''' </summary>
    Private xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta As WSAFIPFEC.CPE2.ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta


End Class
