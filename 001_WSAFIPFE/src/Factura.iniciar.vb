' Prepares a Factura object for use with a set of web services. The constructor fills fields with
' defaults: a service name, a login endpoint and a production/test address pair for each service,
' QR settings, fixed-size detail arrays, and empty request and response objects for both the test
' and the production proxy types. iniciar2 turns an integer into a modoFiscal value and hands off
' to iniciar. iniciar clears the error state and stores the mode, CUIT text and file paths. It
' also marks every ticket flag as not valid, reads the license file, and returns the license
' result; in test mode that result is forced to True.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography.X509Certificates


Partial Public Class Factura


    ''' <summary>
    ''' Only assigns fields and creates objects; no network or file access happens here, so a new
    ''' object is usable only after iniciar has set mode, CUIT and paths.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' The first QR defaults; the same three values reappear later for the iqr and ifxqr
        ' fields, so changing a default means checking all three groups.
        iqrversion = 1
        ibqrresolucion = 20
        ibqrformato = 1
        ibqrtolerancia = 2
        ' Each service follows one pattern: a service name, a login endpoint, a production address
        ' and a test address; which address is used later depends on iModo.
        strbServicio = "wsbfe"
        ' Most blocks repeat this same login endpoint, so a change to the login address has to be
        ' made in each of them.
        cbDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cbDireccionServicioURL = "https://servicios1.afip.gov.ar/wsbfe/service.asmx"
        cbDireccionServicioTestURL = "http://wswhomo.afip.gov.ar/wsbfe/service.asmx"
        strbServicio1 = "wsbfev1"
        cbDireccionServicio1 = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cbDireccionServicioURL1 = "https://servicios1.afip.gov.ar/wsbfev1/service.asmx"
        cbDireccionServicioTest1URL = "http://wswhomo.afip.gov.ar/wsbfev1/service.asmx"
        ' This service name comes from xNombreServicio rather than a literal, as do several later
        ' ones (sNombreServicio, f1NombreServicio, p1NombreServicio and others), so those names
        ' are set wherever those values are defined.
        strxServicio = xNombreServicio
        cxDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cxDireccionServicioURL = "https://servicios1.afip.gov.ar/wsfex/service.asmx"
        cxDireccionServicioTestURL = "https://wswhomo.afip.gov.ar/wsfex/service.asmx"
        strxServicio1 = xNombreServicio1
        cxDireccionServicio1 = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cxDireccionServicioURL1 = "https://servicios1.afip.gov.ar/wsfexv1/service.asmx"
        cxDireccionServicioTestURL1 = "https://wswhomo.afip.gov.ar/wsfexv1/service.asmx"
        strsServicio = sNombreServicio
        csDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        csDireccionServicioURL = "https://servicios1.afip.gov.ar/wsseg/service.asmx"
        csDireccionServicioTestURL = "https://wswhomo.afip.gov.ar/wsseg/service.asmx"
        strServicio = f1NombreServicio
        cDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cDireccionServicioURL = "https://servicios1.afip.gov.ar/wsfe/service.asmx"
        cDireccionServicioTestURL = "https://wswhomo.afip.gov.ar/wsfe/service.asmx"
        strf1Servicio = "wsfev1"
        cf1DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cf1DireccionServicioURL = "https://servicios1.afip.gov.ar/wsfev1/service.asmx"
        cf1DireccionServicioTestURL = "https://wswhomo.afip.gov.ar/wsfev1/service.asmx"
        strp1Servicio = p1NombreServicio
        cp1DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        ' The field name here does not follow the cp1 pattern of its neighbours; any code reading
        ' this production address has to use the name exactly as written.
        cpD1ireccionServicioURL = "https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA10"
        cp1DireccionServicioTestURL = "https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA10"
        strp100Servicio = p100NombreServicio
        cp100DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cp100DireccionServicioURL = "https://aws.afip.gov.ar/sr-parametros/webservices/parameterServiceA100"
        cp100DireccionServicioTestURL = "https://awshomo.afip.gov.ar/sr-parametros/webservices/parameterServiceA100"
        strp5Servicio = p5NombreServicio
        strp55Servicio = p55NombreServicio
        cp5DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cp5DireccionServicioURL = "https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA5"
        cp5DireccionServicioTestURL = "https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA5"
        strp13Servicio = p13NombreServicio
        cp13DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cp13DireccionServicioURL = "https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA13"
        cp13DireccionServicioTestURL = "https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA13"
        strp4Servicio = p4NombreServicio
        cp4DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cp4DireccionServicioURL = "https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA4"
        cp4DireccionServicioTestURL = "https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA4"
        strrpServicio = "wsrgiva"
        crpDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        crpDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsrgiva/services/RegimenPercepcionIVAService"
        crpDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsrgiva/services/RegimenPercepcionIVAService"
        strccServicio = ccNombreServicio
        cccDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cccDireccionServicioURL = "https://servicios1.afip.gov.ar/WSCDC/service.asmx"
        cccDireccionServicioTestURL = "https://wswhomo.afip.gov.ar/WSCDC/service.asmx"
        ' This block has an empty service name and no login endpoint, and its production and test
        ' addresses are identical, so switching iModo does not change where it points.
        stranServicio = ""
        canDireccionServicioURL = "https://186.153.145.2:9050/trazamed.WebService"
        canDireccionServicioTestURL = "https://186.153.145.2:9050/trazamed.WebService"
        strfxServicio = fxNombreServicio
        cfxDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cfxDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsmtxca/services/MTXCAService"
        cfxDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsmtxca/services/MTXCAService"
        ' strgServicio, strg1Servicio, strg2Servicio and strg4Servicio all get the same service
        ' name; the four blocks differ only in their addresses.
        strgServicio = "wsctg"
        cgDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cgDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsctg/services/CTGService"
        cgDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService"
        strg1Servicio = "wsctg"
        cg1DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cg1DireccionServicioURL = " http://cot.test.arba.gov.ar/TransporteBienes/SeguridadCliente/presentarRemitos.do"
        cg1DireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v1.1"
        ' This block has an empty login address and no service name, unlike its neighbours; only
        ' its production and test addresses are set.
        crtDireccionServicio = ""
        crtDireccionServicioURL = "https://cot.arba.gov.ar/TransporteBienes/SeguridadCliente/presentarRemitos.do "
        crtDireccionServicioTestURL = "http://cot.test.arba.gov.ar/TransporteBienes/SeguridadCliente/presentarRemitos.do"
        strg2Servicio = "wsctg"
        cg2DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cg2DireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsctg/services/CTGService_v3.0"
        cg2DireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v3.0"
        strg4Servicio = "wsctg"
        cg4DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cg4DireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsctg/services/CTGService_v4.0"
        cg4DireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v4.0"
        strlpgServicio = lpgNombreServicio
        clpgDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        clpgDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wslpg/LpgService"
        clpgDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wslpg/LpgService"
        strlspServicio = lspNombreServicio
        clspDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        clspDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wslsp/LspService"
        clspDireccionServicioURL = "https://serviciosjava.afip.gov.ar/wslsp/LspService"
        strtServicio = tNombreServicio
        ctDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        ctDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsct/CTService"
        ctDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsct/CTService"
        strrcServicio = "wsrc"
        crcDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        crcDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsremcarne/RemCarneService"
        crcDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsremcarne/RemCarneService?wsdl"
        strrhServicio = "wsremharinero"
        crhDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        crhDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsremharina/RemHarinaService"
        crhDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsremharina/RemHarinaService"
        strraServicio = "wsremazucarero"
        craDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        craDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsremazucar/RemAzucarService"
        craDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsremazucar/RemAzucarService"
        strfecServicio = fecNombreServicio
        cfecDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cfecDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wsfecred/FECredService"
        cfecDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wsfecred/FECredService"
        strocServicio = "COCservice"
        cocDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        cocDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wscoc2/COCService"
        cocDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wscoc/COCService"
        strlumServicio = lumNombreServicio
        clumDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        clumDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wslum/LumService"
        clumDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wslum/LumService"
        strsriServicio = sriNombreServicio
        csriDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        csriDireccionServicioTestURL = "https://ws-aplicativos-reca.homo.afip.gob.ar/sire/ws/v1/c2005/2005"
        csriDireccionServicioURL = "https://ws-aplicativos-reca.afip.gob.ar/sire/ws/v1/c2005/2005"
        strcpeServicio = "wscpe"
        ccpeDireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        ccpeDireccionServicioTestURL = "https://fwshomo.afip.gov.ar/wscpe/services/soap"
        ccpeDireccionServicioURL = "https://serviciosjava.afip.gob.ar/wscpe/services/soap"
        strcpe2Servicio = "wscpe"
        ccpe2DireccionServicio = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
        ccpe2DireccionServicioTestURL = "https://cpea-ws-qaext.afip.gob.ar/wscpe/services/soap"
        ccpe2DireccionServicioURL = "https://cpea-ws.afip.gob.ar/wscpe/services/soap"
        ' A fixed list of 39 strings, rebuilt on every construction, so each Factura instance
        ' holds its own copy.
        Listas2020 = New String() {
            "usuario01@correo.example",
            "usuario02@correo.example",
            "usuario03@correo.example",
            "usuario04@correo.example",
            "usuario05@correo.example",
            "usuario06@correo.example",
            "usuario07@correo.example",
            "usuario08@correo.example",
            "usuario09@correo.example",
            "usuario10@correo.example",
            "usuario11@correo.example",
            "usuario12@correo.example",
            "usuario13@correo.example",
            "usuario14@correo.example",
            "usuario15@correo.example",
            "usuario16@correo.example",
            "usuario17@correo.example",
            "usuario18@correo.example",
            "usuario19@correo.example",
            "usuario20@correo",
            "usuario21@correo.example",
            "usuario22@correo.example",
            "usuario23@correo.example",
            "usuario24@correo.example",
            "usuario25@correo.example",
            "usuario26@correo.example",
            "usuario27@correo.example",
            "usuario28@correo.example",
            "usuario29@correo.example",
            "usuario30@correo.example",
            "usuario31@correo.example",
            "usuario32@correo.example",
            "usuario33@correo.example",
            "usuario34@correo.example",
            "usuario35@correo.example",
            "usuario36@correo.example",
            "usuario37@correo.example",
            "usuario38@correo.example",
            "usuario39@correo.example"}
        ' A second fixed list of 47 strings. It is not a reordering of the first: some entries
        ' appear only here, and shared entries are in a different order.
        Listas2020respaldo = New String() {
            "usuario34@correo.example",
            "usuario05@correo.example",
            "usuario22@correo.example",
            "usuario40@correo.example",
            "usuario01@correo.example",
            "usuario23@correo.example",
            "usuario10@correo.example",
            "usuario41@correo.example",
            "usuario42@correo.example",
            "usuario35@correo.example",
            "usuario43@correo.example",
            "usuario44@correo.example",
            "usuario28@correo.example",
            "usuario06@correo.example",
            "usuario13@correo.example",
            "usuario21@correo.example",
            "usuario45@correo.example",
            "usuario46@correo.example",
            "usuario15@correo.example",
            "usuario38@correo.example",
            "usuario39@correo.example",
            "usuario47@correo.example",
            "usuario11@correo.example",
            "usuario48@correo.example",
            "usuario49@correo.example",
            "usuario02@correo.example",
            "usuario33@correo.example",
            "usuario30@correo.example",
            "usuario20@correo.example",
            "usuario24@correo.example",
            "usuario03@correo.example",
            "usuario50@correo.example",
            "usuario14@correo.example",
            "usuario25@correo.example",
            "usuario08@correo.example",
            "usuario37@correo.example",
            "usuario51@correo.example",
            "usuario26@correo.example",
            "usuario27@correo.example",
            "usuario29@correo.example",
            "usuario32@correo.example",
            "usuario52@correo.example",
            "usuario31@correo.example",
            "usuario53@correo.example",
            "usuario54@correo.example",
            "usuario55@correo.example",
            "usuario56@correo.example"}
        ' The second QR group uses the same three values as the first group set at the top of the
        ' constructor.
        iqrresolucion = 20
        iqrformato = 1
        iqrtolerancia = 2
        ' Timeout, TLS and the year and month counters start at zero for every new instance.
        iTimeOut = 0
        iTLS = 0
        ianousado = 0
        imesusado = 0
        ' New T(10, 10) {} gives upper bounds of 10 in both dimensions, so each array has 11 by 11
        ' = 121 slots indexed 0 to 10, each holding its type's default value until assigned.
        aF1DetalleCbtesAsoc = New F1DetalleCbtesAsoc(10, 10) {}
        aF1DetalleTributo = New F1DetalleTributo(10, 10) {}
        aF1DetalleIva = New F1DetalleIva(10, 10) {}
        aF1DetalleComprador = New F1DetalleComprador(10, 10) {}
        aF1DetalleActividad = New F1DetalleActividad(10, 10) {}
        aF1DetalleOpcional = New F1DetalleOpcional(10, 10) {}
        ' Holds the same 10 used as the upper bound of the arrays above; each array dimension
        ' accepts indices 0 through 10.
        aif1LimiteLote = 10
        ' Sized with the same 10 by 10 upper bounds as the detail arrays, giving 121 slots.
        aF1RespuestaDetalleObs = New F1DetalleRespuestaObs(10, 10) {}
        ifxqrresolucion = 20
        ifxqrformato = 1
        ifxqrtolerancia = 2
        ' Request and response objects are created up front so their fields can be filled without
        ' first checking for Nothing.
        xlpgLiquidacion = New lpgLiquidacion()
        ' The test (Test namespace) and production (Real suffix) proxies are distinct generated
        ' types, so each needs its own instance; they cannot be assigned to each other.
        xlpgplantadepositoelevador = New lpgAFIPTest.CgAutorizarPrimariaType()
        xlpgRetiroTransferencia = New lpgAFIPTest.CgAutorizarRetiroTransferenciaType()
        xlpgPreexistente = New lpgAFIPTest.CgAutorizarPreexistenteType()
        xlpgPreexistenteFusion = New lpgAFIPTest.CgAutorizarPreexistenteFusionType()
        xlpgCabecera = New lpgAFIPTest.CgCabeceraAutorizarType()
        xlpgplantadepositoelevadorReal = New lpgAFIP.CgAutorizarPrimariaType()
        xlpgRetiroTransferenciaReal = New lpgAFIP.CgAutorizarRetiroTransferenciaType()
        xlpgPreexistenteReal = New lpgAFIP.CgAutorizarPreexistenteType()
        xlpgPreexistenteFusionReal = New lpgAFIP.CgAutorizarPreexistenteFusionType()
        xlpgCabeceraReal = New lpgAFIP.CgCabeceraAutorizarType()
        xlpgRespuestaCGAutorizar = New lpgAFIPTest.CgAutorizarReturnType()
        xlpgRespuestaCGConsultar = New lpgAFIPTest.CgConsultarReturnType()
        xlpgRespuestaCGSolicitarAnulacion = New lpgAFIPTest.CgSolicitarAnulacionReturnType()
        xlpgRespuestaCGBuscarCTG = New lpgAFIPTest.CgBuscarCtgReturnType()
        xlpgRespuestaCgBuscarCertConSaldoDisponible = New lpgAFIPTest.CgBuscarCertConSaldoDisponibleReturnType()
        ' For each lum call, the test object and its Real counterpart are created in pairs from
        ' the lumAFIPTest and lumAFIP namespaces.
        xlumRespuestaConsultarProvincia = New lumAFIPTest.ConsultarProvinciasRespuesta()
        xlumRespuestaConsultarProvinciaReal = New lumAFIP.ConsultarProvinciasRespuesta()
        xlumRespuestaConsultarLocalidad = New lumAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta()
        xlumRespuestaConsultarLocalidadReal = New lumAFIP.ConsultarLocalidadesPorProvinciaRespuesta()
        xlumRespuestaConsultarOtros = New lumAFIPTest.ConsultarOtrosImpuestosRespuesta()
        xlumRespuestaConsultarOtrosReal = New lumAFIP.ConsultarOtrosImpuestosRespuesta()
        xlumRespuestaConsultarConceptos = New lumAFIPTest.ConsultarBonificacionesPenalizacionesRespuesta()
        xlumRespuestaConsultarConceptosReal = New lumAFIP.ConsultarBonificacionesPenalizacionesRespuesta()
        xlumGenerarLiquidacion = New lumAFIPTest.GenerarLiquidacionSolicitud()
        xlumGenerarLiquidacionReal = New lumAFIP.GenerarLiquidacionSolicitud()
        xlumRespuestaConsultarPuntosVentaRespuesta = New lumAFIPTest.ConsultarPuntosVentaRespuesta()
        xlumRespuestaConsultarPuntosVentaRespuestaReal = New lumAFIP.ConsultarPuntosVentaRespuesta()
        ' Field types and constructed types must agree. xp52Respuesta, xp52RespuestaTest,
        ' xp5RespuestaTest and xp13RespuestaTest are all built from afipPadronTest5, while
        ' xp13Respuesta comes from WSAFIPFEC.WSPADRON13.
        xp1Respuesta = New afipPadron.personaReturn()
        xp1RespuestaTest = New afipPadronTest.personaReturn()
        xp5Respuesta = New afipPadron5.personaReturn()
        xp52Respuesta = New afipPadronTest5.personaReturn()
        xp52RespuestaTest = New afipPadronTest5.personaReturn()
        xp5RespuestaTest = New afipPadronTest5.personaReturn()
        xp13Respuesta = New WSAFIPFEC.WSPADRON13.personaReturn()
        xp13RespuestaTest = New afipPadronTest5.personaReturn()
        xp100Respuesta = New afippadron100.parameterCollectionReturn()
        xp100RespuestaTest = New afipPadronTest100.parameterCollectionReturn()
        xp4Respuesta = New afipPadron4.personaReturn()
        xp4RespuestaTest = New afipPadronTest4.personaReturn()
        ' lsp test-side responses, one object per query; the production counterparts follow in the
        ' same order with Real in their names.
        xlspRespuestaconsultarProvincia = New lspAFIPTest.ConsultarProvinciasRespuesta()
        xlspRespuestaConsultarLocalidad = New lspAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta()
        xlspRespuestaConsultarOperacion = New lspAFIPTest.ConsultarOperacionesRespuesta()
        xlspRespuestaConsultaTipoComprobante = New lspAFIPTest.ConsultarTiposComprobanteRespuesta()
        xlspRespuestaConsultaTipoLiquidacion = New lspAFIPTest.ConsultarTiposLiquidacionRespuesta()
        xlspRespuestaConsultaCaracteresParticipante = New lspAFIPTest.ConsultarCaracteresParticipanteRespuesta()
        xlspRespuestaConsultaCategoriasRespuesta = New lspAFIPTest.ConsultarCategoriasRespuesta()
        xlspRespuestaConsultaMotivosRespuesta = New lspAFIPTest.ConsultarMotivosRespuesta()
        xlspRespuestaConsultaRazasRespuesta = New lspAFIPTest.ConsultarRazasRespuesta()
        ' Shares the ConsultarRazasRespuesta type with the line above but is a separate instance,
        ' so a porcine breed result does not overwrite the general breed result.
        xlspRespuestaConsultaRazasPorcinaRespuesta = New lspAFIPTest.ConsultarRazasRespuesta()
        xlspRespuestaConsultaCortesRespuesta = New lspAFIPTest.ConsultarCortesRespuesta()
        xlspRespuestaConsultaGastosRespuesta = New lspAFIPTest.ConsultarGastosRespuesta()
        xlspRespuestaConsultaTributoRespuesta = New lspAFIPTest.ConsultarTributosRespuesta()
        xlspGenerarLiquidacion = New lspAFIPTest.GenerarLiquidacionSolicitud()
        xlspGenerarLiquidacionAvicola = New lspAFIPTest.GenerarLiquidacionAvicolaSolicitud()
        xlspGenerarLiquidacionRealAvicola = New lspAFIP.GenerarLiquidacionAvicolaSolicitud()
        xlspGenerarAjusteAvicola = New lspAFIPTest.GenerarAjusteAvicolaSolicitud()
        xlspGenerarAjusterRealAvicola = New lspAFIP.GenerarAjusteAvicolaSolicitud()
        xlspAjustarLiquidacion = New lspAFIPTest.GenerarAjusteSolicitud()
        ' Production-side lsp objects mirror the test-side list above one for one, built from the
        ' lspAFIP namespace.
        xlspRespuestaRealconsultarProvincia = New lspAFIP.ConsultarProvinciasRespuesta()
        xlspRespuestaRealConsultarLocalidad = New lspAFIP.ConsultarLocalidadesPorProvinciaRespuesta()
        xlspRespuestaRealConsultarOperacion = New lspAFIP.ConsultarOperacionesRespuesta()
        xlspRespuestaRealConsultaTipoComprobante = New lspAFIP.ConsultarTiposComprobanteRespuesta()
        xlspRespuestaRealConsultaTipoLiquidacion = New lspAFIP.ConsultarTiposLiquidacionRespuesta()
        xlspRespuestaRealConsultaCaracteresParticipante = New lspAFIP.ConsultarCaracteresParticipanteRespuesta()
        xlspRespuestaRealConsultaCategoriasRespuesta = New lspAFIP.ConsultarCategoriasRespuesta()
        xlspRespuestaRealConsultaMotivosRespuesta = New lspAFIP.ConsultarMotivosRespuesta()
        xlspRespuestaRealConsultaRazasRespuesta = New lspAFIP.ConsultarRazasRespuesta()
        xlspRespuestaRealConsultaRazasPorcinaRespuesta = New lspAFIP.ConsultarRazasRespuesta()
        xlspRespuestaRealConsultaCortesRespuesta = New lspAFIP.ConsultarCortesRespuesta()
        xlspRespuestaRealConsultaGastosRespuesta = New lspAFIP.ConsultarGastosRespuesta()
        xlspRespuestaRealConsultaTributoRespuesta = New lspAFIP.ConsultarTributosRespuesta()
        xlspGenerarRealLiquidacion = New lspAFIP.GenerarLiquidacionSolicitud()
        xlspAjustarRealLiquidacion = New lspAFIP.GenerarAjusteSolicitud()
        ' Adjustment responses, one from lpgAFIPTest and one from lpgAFIP, followed by the
        ' production counterparts of the lpg responses created earlier.
        xlsgRespustaAjuste = New lpgAFIPTest.LsgAjustarXCoeContratoReturnType()
        xlgRespuestaAjusteReal = New lpgAFIP.LsgAjustarXCoeContratoReturnType()
        xlpgRespuestaCGAutorizarReal = New lpgAFIP.CgAutorizarReturnType()
        xlpgRespuestaCGConsultarReal = New lpgAFIP.CgConsultarReturnType()
        xlpgRespuestaCGSolicitarAnulacionReal = New lpgAFIP.CgSolicitarAnulacionReturnType()
        xlpgRespuestaCGBuscarCTGReal = New lpgAFIP.CgBuscarCtgReturnType()
        xlpgRespuestaCgBuscarCertConSaldoDisponibleReal = New lpgAFIP.CgBuscarCertConSaldoDisponibleReturnType()
        ' A freshly constructed object starts in test mode until iniciar or iniciar2 changes it.
        iModo = modoFiscal.Test
        ' Error number zero and an empty message mean no error; iniciar resets both again before
        ' each start.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ' CUIT and certificate path start empty and are filled by iniciar.
        strCuit = ""
        RutaArchivoCertificado = ""
        lTicketValido = False
        iIndice = 0
        lTicketValido = False
        bbTicketValido = False
    End Sub

    ''' <summary>
    ''' Integer entry point for callers that cannot pass the enum. Only an integer equal to
    ''' modoFiscal.Test selects test mode; every other value, including out-of-range numbers, is
    ''' treated as Fiscal before calling iniciar.
    ''' </summary>
    Public Function iniciar2(ByVal iModoFiscal As Integer, ByVal cuitTexto As String, ByVal textoRutaArchivoCertificado As String, ByVal textoRutaArchivoLicencia As String) As Boolean

        Dim modoFiscalTemporal As modoFiscal
        If iModoFiscal = modoFiscal.Test Then
            modoFiscalTemporal = modoFiscal.Test
        Else
            modoFiscalTemporal = modoFiscal.Fiscal
        End If
        Return iniciar(modoFiscalTemporal, cuitTexto, textoRutaArchivoCertificado, textoRutaArchivoLicencia)

    End Function

    ''' <summary>
    ''' Returns whether the object may operate. In fiscal mode this is the license check result; in
    ''' test mode it is always True. On a failed fiscal start, strUltimoMensajeError holds the
    ''' reason.
    ''' </summary>
    Public Function iniciar(ByVal iModoFiscal As modoFiscal, ByVal cuitTexto As String, ByVal textoRutaArchivoCertificado As String, ByVal textoRutaArchivoLicencia As String) As Boolean
        ' Clearing the error message first matters: the check further down treats an empty message
        ' as "LeerLicencia reported nothing" and only then builds its own text.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        Dim lblicencia As Boolean

        ' Both branches call LeerLicencia, so the license file is read in either mode and any
        ' message it sets is kept; in test mode its Boolean result is then replaced with True.
        If iModoFiscal = modoFiscal.Fiscal Then
            lblicencia = LeerLicencia(textoRutaArchivoLicencia)
        Else
            lblicencia = LeerLicencia(textoRutaArchivoLicencia)
            lblicencia = True
        End If

        ' These assignments happen before the license result is examined, so a failed fiscal start
        ' still leaves the new mode, CUIT and paths stored.
        iModo = iModoFiscal
        strCuit = cuitTexto
        RutaArchivoCertificado = textoRutaArchivoCertificado
        RutaArchivoLicencia = textoRutaArchivoLicencia
        ' Setting the five ticket flags to False marks any ticket held from an earlier mode or
        ' CUIT as not valid.
        bbTicketValido = False
        bsTicketValido = False
        lTicketValido = False
        bfxTicketValido = False
        bf1TicketValido = False
        ' iIndice returns to zero on every start, matching its constructor value.
        iIndice = 0


        ' Runs only for a fiscal-mode failure; in test mode lblicencia is already True, so no
        ' message is built. And evaluates both sides, but neither side has side effects.
        If lblicencia = False And iModoFiscal = modoFiscal.Fiscal Then

            ' Empty message: build one. An empty or blank fourth argument gets the "4to argumento"
            ' text; otherwise the given path is appended after the generic text.
            If strUltimoMensajeError.Trim = "" Then
                If textoRutaArchivoLicencia.Trim = "" Then
                    strUltimoMensajeError = "El archivo de licencia falta o no es válido (4to argumento método iniciar está vacio)"

                Else
                    strUltimoMensajeError = "El archivo de licencia falta o no es válido " & textoRutaArchivoLicencia
                End If

            Else
                ' A message already exists, so it is extended rather than replaced. A blank path
                ' puts the parenthesised note directly in front of the trimmed message, with no
                ' separating space.
                If textoRutaArchivoLicencia.Trim = "" Then
                    strUltimoMensajeError = "(4to argumento método iniciar está vacio)" & strUltimoMensajeError.Trim

                Else
                    ' A non-blank path is appended to the trimmed existing message after a single
                    ' space, for example "message C:\lic.txt".
                    strUltimoMensajeError = strUltimoMensajeError.Trim & " " & textoRutaArchivoLicencia

                End If

            End If


        End If

        ' True lets the caller proceed; False occurs only in fiscal mode, with
        ' strUltimoMensajeError already filled by LeerLicencia or by the branches above.
        Return lblicencia
    End Function

End Class
