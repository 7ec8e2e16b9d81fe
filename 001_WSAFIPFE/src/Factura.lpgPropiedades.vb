' Exposes the grain-related data of the Factura class as public properties that read and write
' fields held in other objects. The CTG group is read-only: each getter returns one field of the
' ag1Consulta entry chosen by g1IndiceItem, and a few return single response values as text. The
' settlement group writes through to xlpgLiquidacion, converting blank text to zero, turning
' numeric text into Long or Short, and upper-casing a few single-letter flags. Several settlement
' properties and every draft property pick xlpgDebito, xlpgCredito or xlpgLiquidacion from the
' shared lpgImputacion value, so that value must be set before those properties are used.
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports System.IO.Compression
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic

Imports WSAFIPFEC.clRespuestas.arrayObservaciones

Partial Public Class Factura

' *********************************** Datos CTG *******************************************
#Region "CTG"

    ''' <summary>
    ''' Each CTG consultation getter indexes ag1Consulta with the current g1IndiceItem on every
    ''' call. The caller moves the index first and then reads the fields of that entry. Changing
    ''' g1IndiceItem between two reads makes them return data from different entries, and an index
    ''' outside the collection fails on the read.
    ''' </summary>
    Public ReadOnly Property g1CTGConsultaCUITTransportista() As String
        Get
            Return ag1Consulta(g1IndiceItem).cuittranportista
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaDestino() As String
        Get
            Return ag1Consulta(g1IndiceItem).destino
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaDestinatario() As String
        Get
            Return ag1Consulta(g1IndiceItem).destintario
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaEstablecimiento() As String
        Get
            ' The numeric establishment field is turned into text so that every CTG consultation
            ' getter can expose a String.
            Return ag1Consulta(g1IndiceItem).establecimiento.ToString
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaEstado() As String
        Get
            Return ag1Consulta(g1IndiceItem).estado
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaFechaEmision() As String
        Get
            Return ag1Consulta(g1IndiceItem).fechaemision
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaFechaRechazo() As String
        Get
            Return ag1Consulta(g1IndiceItem).fecharechazo
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaFechaSolicitud() As String
        Get
            Return ag1Consulta(g1IndiceItem).fechasolicitud
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaFechaVencimiento() As String
        Get
            Return ag1Consulta(g1IndiceItem).fechavencimiento
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaFechaVigenciaDesde() As String
        Get
            Return ag1Consulta(g1IndiceItem).fechavigenciadesde
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaFechaVigenciaHasta() As String
        Get
            Return ag1Consulta(g1IndiceItem).fechaviigenciahasta
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaLocalidadDestino() As String
        Get
            Return ag1Consulta(g1IndiceItem).localidaddestino
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaLocalidadOrigen() As String
        Get
            Return ag1Consulta(g1IndiceItem).localidadorigen
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaEspecie() As String
        Get
            Return ag1Consulta(g1IndiceItem).especie
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaObservaciones() As String
        Get
            Return ag1Consulta(g1IndiceItem).observaciones
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaPatente() As String
        Get
            Return ag1Consulta(g1IndiceItem).pantente
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaPesoNeto() As String
        Get
            ' Net weight is numeric in the entry and is converted to text with ToString, so the
            ' caller receives its default string form.
            Return ag1Consulta(g1IndiceItem).pesoneto.ToString
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaSolicitante() As String
        Get
            Return ag1Consulta(g1IndiceItem).solicitante
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaUsuarioReal() As String
        Get
            Return ag1Consulta(g1IndiceItem).usuarioreal
        End Get
    End Property

    Public ReadOnly Property g1CTGConsultaUsuarioSolicitante() As String
        Get
            Return ag1Consulta(g1IndiceItem).usuariosolicitante
        End Get
    End Property

    ''' <summary>
    ''' The response getters do not depend on g1IndiceItem. Each returns one stored value, turned
    ''' into text, so they report a single result rather than one per consultation entry.
    ''' </summary>
    Public ReadOnly Property gCTGRespuestaNumeroCartaPorte() As String
        Get
            Return glRespuestaNumeroCartaPorte.ToString
        End Get
    End Property

    Public ReadOnly Property gCTGRespuestaNumeroCTG() As String
        Get
            Return glRespuestaNumeroCTG.ToString
        End Get
    End Property

    Public ReadOnly Property gCTGRespuestaCodigoTransaccion() As String
        Get
            Return glRespuestaCodigoTransaccion.ToString
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other response getters, this returns the stored string without conversion.
    ''' </summary>
    Public ReadOnly Property gCTGRespuestaObervaciones() As String
        Get
            Return gstrRespuestaObservaciones
        End Get
    End Property

#End Region


    ' **************************************** Datos LPG ****************************************

#Region "LIQUIDACION DE GRANOS"

    ''' <summary>
    ''' The setter upper-cases only the exact one-letter inputs "s" and "n". Any other text is
    ''' stored as given, so "si" stays "si" and " s" keeps its space. The getter returns whatever
    ''' was stored.
    ''' </summary>
    Public Property lpgactuaCorredor() As String
        Get
            Return xlpgLiquidacion.actuaCorredor
        End Get
        Set(ByVal value As String)
            If value = "s" Then
                value = "S"
            ElseIf value = "n" Then
                value = "N"
            End If
            xlpgLiquidacion.actuaCorredor = value
        End Set
    End Property

    ''' <summary>
    ''' Each Boolean property ending in No stores a flag beside the value of the same name on
    ''' xlpgLiquidacion. Setting the flag never changes that value, and setting the value never
    ''' changes the flag, so callers set them separately.
    ''' </summary>
    Public Property lpgactuaCorredorNo() As Boolean
        Get
            Return xlpgLiquidacion.actuaCorredorNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.actuaCorredorNo = value
        End Set
    End Property

    Public Property lpgesLiquidacionPropia() As String
        Get
            Return xlpgLiquidacion.esLiquidacionPropia
        End Get
        Set(ByVal value As String)
            If value = "s" Then
                value = "S"
            ElseIf value = "n" Then
                value = "N"
            End If
            xlpgLiquidacion.esLiquidacionPropia = value
        End Set
    End Property

    Public Property lpgesLiquidacionPropiaNo() As Boolean
        Get
            Return xlpgLiquidacion.esLiquidacionPropiaNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.esLiquidacionPropiaNo = value
        End Set
    End Property

    Public Property lpgliquidaCorredor() As String
        Get
            Return xlpgLiquidacion.liquidaCorredor
        End Get
        Set(ByVal value As String)
            If value = "s" Then
                value = "S"
            ElseIf value = "n" Then
                value = "N"
            End If
            xlpgLiquidacion.liquidaCorredor = value
        End Set
    End Property

    ''' <summary>
    ''' Same normalisation as the S/N flags, but for three letters: lowercase "p", "n" and "t"
    ''' become uppercase, and every other input is stored unchanged.
    ''' </summary>
    Public Property lpgesCanje() As String
        Get
            Return xlpgLiquidacion.esCanje
        End Get
        Set(ByVal value As String)
            If value = "p" Then
                value = "P"
            ElseIf value = "n" Then
                value = "N"
            ElseIf value = "t" Then
                value = "T"
            End If
            xlpgLiquidacion.esCanje = value
        End Set
    End Property

    Public Property lpgesCanjeNo() As Boolean
        Get
            Return xlpgLiquidacion.esCanjeNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.esCanjeNo = value
        End Set
    End Property

    ''' <summary>
    ''' Double values pass straight through, with no range check or rounding here.
    ''' </summary>
    Public Property lpgcomisionCorredor() As Double
        Get
            Return xlpgLiquidacion.comisionCorredor
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.comisionCorredor = value
        End Set
    End Property

    Public Property lpgcomisionCorredorNo() As Boolean
        Get
            Return xlpgLiquidacion.comisionCorredorNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.comisionCorredorNo = value
        End Set
    End Property

    Public Property lpgcontProteico() As Double
        Get
            Return xlpgLiquidacion.contProteico
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.contProteico = value
        End Set
    End Property

    Public Property lpgcontProteicoNo() As Boolean
        Get
            Return xlpgLiquidacion.contProteicoNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.contProteicoNo = value
        End Set
    End Property

    Public Property lpgfactorEnt() As Double
        Get
            Return xlpgLiquidacion.factorEnt
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.factorEnt = value
        End Set
    End Property

    Public Property lpgfactorEntNo() As Boolean
        Get
            Return xlpgLiquidacion.factorEntNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.factorEntNo = value
        End Set
    End Property

    Public Property lpgvalGradoEnt() As Double
        Get
            Return xlpgLiquidacion.valGradoEnt
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.valGradoEnt = value
        End Set
    End Property

    Public Property lpgvalGradoEntNo() As Boolean
        Get
            Return xlpgLiquidacion.valGradoEntNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.valGradoEntNo = value
        End Set
    End Property

    Public Property lpgalicIvaOperacion() As Double
        Get
            Return xlpgLiquidacion.alicIvaOperacion
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.alicIvaOperacion = value
        End Set
    End Property

    Public Property lpgalicIvaOperacionNo() As Boolean
        Get
            Return xlpgLiquidacion.alicIvaOperacionNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.alicIvaOperacionNo = value
        End Set
    End Property

    Public Property lpgprecioFleteTn() As Double
        Get
            Return xlpgLiquidacion.precioFleteTn
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.precioFleteTn = value
        End Set
    End Property

    Public Property lpgprecioRefTn() As Double
        Get
            Return xlpgLiquidacion.precioRefTn
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.precioRefTn = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric-as-text setter pattern used throughout this region. Blank input becomes "0" before
    ''' CLng runs, and because VB string comparison treats Nothing as equal to "", a Nothing value
    ''' also stores 0. For example, "15" stores 15 and reads back as "15", while "" stores 0 and
    ''' reads back as "0", so a blank cannot be told apart from zero afterwards. Non-numeric text
    ''' such as "abc" makes CLng throw InvalidCastException before anything is stored.
    ''' </summary>
    Public Property lpgcampaniaPPal() As String
        Get
            Return xlpgLiquidacion.campaniaPPal.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.campaniaPPal = CLng(value)
        End Set
    End Property

    Public Property lpgpesonetosincertificado() As String
        Get
            Return xlpgLiquidacion.pesonetoSinCertificado.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.pesonetoSinCertificado = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' Integer value passed through directly, without the blank-to-zero handling the String-typed
    ''' neighbours use.
    ''' </summary>
    Public Property lpgpesonetoFactor() As Integer
        Get
            Return xlpgLiquidacion.pesonetoFactor
        End Get
        Set(ByVal value As Integer)
            xlpgLiquidacion.pesonetoFactor = value
        End Set
    End Property

    Public Property lpgpesonetosincertificadoNo() As Boolean
        Get
            Return xlpgLiquidacion.pesonetoSinCertificadoNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.pesonetoSinCertificadoNo = value
        End Set
    End Property

    Public Property lpgcodLocalidadProcedenciaSinCertificado() As String
        Get
            Return xlpgLiquidacion.codLocalidadProcedenciaSinCertificado.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.codLocalidadProcedenciaSinCertificado = CLng(value)
        End Set
    End Property

    Public Property lpgcodLocalidadProcedenciaSinCertificadoNo() As Boolean
        Get
            Return xlpgLiquidacion.codLocalidadProcedenciaSinCertificadoNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.codLocalidadProcedenciaSinCertificadoNo = value
        End Set
    End Property

    ''' <summary>
    ''' The target is a Short, so CShort throws OverflowException for values outside -32768..32767.
    ''' For example, "40000" fails and the stored value is left as it was.
    ''' </summary>
    Public Property lpgcodProvProcedenciaSinCertificado() As String
        Get
            Return xlpgLiquidacion.codProvProcedenciaSinCertificado.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.codProvProcedenciaSinCertificado = CShort(value)
        End Set
    End Property

    Public Property lpgcodProvProcedenciaSinCertificadoNo() As Boolean
        Get
            Return xlpgLiquidacion.codProvProcedenciaSinCertificadoNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.codProvProcedenciaSinCertificadoNo = value
        End Set
    End Property

    Public Property lpgcodGrano() As String
        Get
            Return xlpgLiquidacion.codGrano.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.codGrano = CLng(value)
        End Set
    End Property

    Public Property lpgcodLocalidadProcedencia() As String
        Get
            Return xlpgLiquidacion.codLocalidadProcedencia.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.codLocalidadProcedencia = CLng(value)
        End Set
    End Property

    Public Property lpgcodProvProcedencia() As String
        Get
            Return xlpgLiquidacion.codProvProcedencia.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            ' Same Short conversion and overflow limit as the no-certificate province code above.
            xlpgLiquidacion.codProvProcedencia = CShort(value)
        End Set
    End Property

    Public Property lpgcodPuerto() As String
        Get
            Return xlpgLiquidacion.codPuerto.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.codPuerto = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' The CUIT values are kept as Long. CLng accepts numbers far beyond the Integer range, so long
    ''' numeric identifiers convert without overflow.
    ''' </summary>
    Public Property lpgcuitComprador() As String
        Get
            Return xlpgLiquidacion.cuitComprador.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.cuitComprador = CLng(value)
        End Set
    End Property

    Public Property lpgcuitCorredor() As String
        Get
            Return xlpgLiquidacion.cuitCorredor.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.cuitCorredor = CLng(value)
        End Set
    End Property

    Public Property lpgcuitCorredorNo() As Boolean
        Get
            Return xlpgLiquidacion.cuitCorredorNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.cuitCorredorNo = value
        End Set
    End Property

    Public Property lpgcuitVendedor() As String
        Get
            Return xlpgLiquidacion.cuitVendedor.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.cuitVendedor = CLng(value)
        End Set
    End Property

    Public Property lpgcuitDepositante() As String
        Get
            Return xlpgLiquidacion.cuitDepositante.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.cuitDepositante = CLng(value)
        End Set
    End Property

    Public Property lpgcuitDepositanteNo() As Boolean
        Get
            Return xlpgLiquidacion.cuitDepositanteNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.cuitDepositanteNo = value
        End Set
    End Property

    Public Property lpgnroIngBrutoDepositante() As String
        Get
            Return xlpgLiquidacion.nroIngBrutoDepositante.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.nroIngBrutoDepositante = CLng(value)
        End Set
    End Property

    Public Property lpgnroIngBrutoDepositanteNo() As Boolean
        Get
            Return xlpgLiquidacion.nroIngBrutoDepositanteNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.nroIngBrutoDepositanteNo = value
        End Set
    End Property

    ''' <summary>
    ''' Plant number is a plain Integer pass-through, with no blank handling.
    ''' </summary>
    Public Property lpgnroPlanta() As Integer
        Get
            Return xlpgLiquidacion.nroPlanta
        End Get
        Set(ByVal value As Integer)
            xlpgLiquidacion.nroPlanta = value
        End Set
    End Property

    Public Property lpgnroPlantaNo() As Boolean
        Get
            Return xlpgLiquidacion.nroPlantaNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.nroPlantaNo = value
        End Set
    End Property

    ''' <summary>
    ''' Certificate type and grain holder are stored exactly as given, with no case folding or blank
    ''' handling.
    ''' </summary>
    Public Property lpgtipoCertificado() As String
        Get
            Return xlpgLiquidacion.tipoCertificado
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.tipoCertificado = value
        End Set
    End Property

    Public Property lpgtitularGrano() As String
        Get
            Return xlpgLiquidacion.titularGrano
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.titularGrano = value
        End Set
    End Property

    Public Property lpgnroActComprador() As String
        Get
            Return xlpgLiquidacion.nroActComprador.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.nroActComprador = CLng(value)
        End Set
    End Property

    Public Property lpgptoEmision() As String
        Get
            Return xlpgLiquidacion.ptoEmision.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.ptoEmision = CLng(value)
        End Set
    End Property

    Public Property lpgnroIngBrutoComprador() As String
        Get
            Return xlpgLiquidacion.nroIngBrutoComprador.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.nroIngBrutoComprador = CLng(value)
        End Set
    End Property

    Public Property lpgnroIngBrutoCorredor() As String
        Get
            Return xlpgLiquidacion.nroIngBrutoCorredor.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.nroIngBrutoCorredor = CLng(value)
        End Set
    End Property

    Public Property lpgnroIngBrutoCorredorNo() As Boolean
        Get
            Return xlpgLiquidacion.nroIngBrutoCorredorNo
        End Get
        Set(ByVal value As Boolean)
            xlpgLiquidacion.nroIngBrutoCorredorNo = value
        End Set
    End Property

    Public Property lpgnroIngBrutoVendedor() As String
        Get
            Return xlpgLiquidacion.nroIngBrutoVendedor.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.nroIngBrutoVendedor = CLng(value)
        End Set
    End Property

    Public Property lpgnroOrden() As String
        Get
            Return xlpgLiquidacion.nroOrden.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.nroOrden = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' Three-way routing shared by several properties here. When lpgImputacion is 1 the value goes
    ''' to xlpgDebito.codGrado, when it is -1 to xlpgCredito.codGrado, and for any other value to
    ''' xlpgLiquidacion.codGradoEnt. For example, with lpgImputacion = -1 a write lands on the
    ''' credit object; after switching to 0, a read returns the settlement's own value, not the one
    ''' just written.
    ''' </summary>
    Public Property lpgcodGradoEnt() As String
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.codGrado
                Case -1
                    Return xlpgCredito.codGrado
                Case Else
                    Return xlpgLiquidacion.codGradoEnt
            End Select
        End Get
        Set(ByVal value As String)
            ' The setter uses the same Select as the getter, so a value reads back only while
            ' lpgImputacion is unchanged.
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.codGrado = value
                Case -1
                    xlpgCredito.codGrado = value
                Case Else
                    xlpgLiquidacion.codGradoEnt = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Reference grade is not routed by lpgImputacion and always belongs to xlpgLiquidacion.
    ''' </summary>
    Public Property lpgcodGradoRef() As String
        Get
            Return xlpgLiquidacion.codGradoRef
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.codGradoRef = value
        End Set
    End Property

    ''' <summary>
    ''' Additional data follows the same 1 / -1 / other routing as lpgcodGradoEnt, so debit, credit
    ''' and settlement each keep their own text.
    ''' </summary>
    Public Property lpgdatosadicionales() As String
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.datosadicionales
                Case -1
                    Return xlpgCredito.datosadicionales
                Case Else
                    Return xlpgLiquidacion.datosadicionales
            End Select
        End Get
        Set(ByVal value As String)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.datosadicionales = value
                Case -1
                    xlpgCredito.datosadicionales = value
                Case Else
                    xlpgLiquidacion.datosadicionales = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Deduction detail and amount always go to xlpgLiquidacion, whatever the value of
    ''' lpgImputacion.
    ''' </summary>
    Public Property lpgDetalleDeducciones() As String
        Get
            Return xlpgLiquidacion.detallededucciones
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.detallededucciones = value
        End Set
    End Property

    Public Property lpgImporteDeducciones() As Double
        Get
            Return xlpgLiquidacion.importededucciones
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.importededucciones = value
        End Set
    End Property

    Public Property lpgEstado() As String
        Get
            Return xlpgLiquidacion.estado
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.estado = value
        End Set
    End Property

    Public Property lpgTipoAjuste() As String
        Get
            Return xlpgLiquidacion.tipoajuste
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.tipoajuste = value
        End Set
    End Property

    ''' <summary>
    ''' This property and lpgnumeroContrato share xlpgLiquidacion.numeroContrato, so a write through
    ''' either name is visible through both.
    ''' </summary>
    Public Property lpgnumerContrato() As String
        Get
            Return xlpgLiquidacion.numeroContrato
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.numeroContrato = value
        End Set
    End Property

    Public Property lpgnumeroContrato() As String
        Get
            Return xlpgLiquidacion.numeroContrato
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.numeroContrato = value
        End Set
    End Property

    Public Property lpgdesPuertoLocalidad() As String
        Get
            Return xlpgLiquidacion.desPuertoLocalidad
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.desPuertoLocalidad = value
        End Set
    End Property

    Public Property lpgcodTipoOperacion() As String
        Get
            Return xlpgLiquidacion.codTipoOperacion
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.codTipoOperacion = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the adjustment-type code as text in its own field on xlpgLiquidacion, separate from
    ''' lpgTipoAjuste.
    ''' </summary>
    Public Property lpgcodTipoAjuste() As String
        Get
            Return xlpgLiquidacion.codtipoauste
        End Get
        Set(ByVal value As String)
            xlpgLiquidacion.codtipoauste = value
        End Set
    End Property

    ''' <summary>
    ''' Total net weight uses the blank-to-zero then CLng pattern. A value such as "30000" is stored
    ''' as 30000 and read back as "30000".
    ''' </summary>
    Public Property lpgtotalpesoneto() As String
        Get
            Return xlpgLiquidacion.totalpesonneto.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.totalpesonneto = CLng(value)
        End Set
    End Property

    Public Property lpgcoeAjustado() As String
        Get
            Return xlpgLiquidacion.coeajustado.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.coeajustado = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' The Fusion activity and gross-income numbers follow the same text-to-Long conversion as the
    ''' other identifiers.
    ''' </summary>
    Public Property lpgFusionnroActividad() As String
        Get
            Return xlpgLiquidacion.FusionnroActividad.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.FusionnroActividad = CLng(value)
        End Set
    End Property

    Public Property lpgFusionnroIngBrutos() As String
        Get
            Return xlpgLiquidacion.FusionnroIngBrutos.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            xlpgLiquidacion.FusionnroIngBrutos = CLng(value)
        End Set
    End Property

    ''' <summary>
    ''' The operation price is held as Decimal but exposed as Double. The setter converts with CDec
    ''' and the getter with CDbl, so 1234.5 round-trips exactly, while values with many significant
    ''' digits may read back slightly rounded. CDec throws OverflowException for NaN, infinities or
    ''' magnitudes beyond the Decimal range.
    ''' </summary>
    Public Property lpgprecioOperacion() As Double
        Get
            Return CDbl(xlpgLiquidacion.preciooperacion)
        End Get
        Set(ByVal value As Double)
            xlpgLiquidacion.preciooperacion = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Routed like lpgcodGradoEnt. The debit and credit branches assign the Double as is, while the
    ''' settlement branch converts to Decimal with CDec. Only the settlement branch can therefore
    ''' raise the Decimal overflow, and only there can the stored value differ from what was passed.
    ''' </summary>
    Public Property lpgFactor() As Double
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.factor
                Case -1
                    Return xlpgCredito.factor
                Case Else
                    Return CDbl(xlpgLiquidacion.factor)
            End Select
        End Get
        Set(ByVal value As Double)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.factor = value
                Case -1
                    xlpgCredito.factor = value
                Case Else
                    xlpgLiquidacion.factor = CDec(value)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The factor flag is routed through the same three targets as lpgFactor, so each object keeps
    ''' an independent flag.
    ''' </summary>
    Public Property lpgFactorNo() As Boolean
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.factorNo
                Case -1
                    Return xlpgCredito.factorNo
                Case Else
                    Return xlpgLiquidacion.factorNo
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.factorNo = value
                Case -1
                    xlpgCredito.factorNo = value
                Case Else
                    xlpgLiquidacion.factorNo = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Grade value has the same shape as lpgFactor: Double for debit and credit, and Decimal
    ''' through CDec/CDbl for the settlement's valgrado field.
    ''' </summary>
    Public Property lpgvalGrado() As Double
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.valGrado
                Case -1
                    Return xlpgCredito.valGrado
                Case Else
                    Return CDbl(xlpgLiquidacion.valgrado)
            End Select
        End Get
        Set(ByVal value As Double)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.valGrado = value
                Case -1
                    xlpgCredito.valGrado = value
                Case Else
                    xlpgLiquidacion.valgrado = CDec(value)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The grade-value flag uses the same three-way routing, which keeps it paired with the
    ''' lpgvalGrado value of the object currently selected.
    ''' </summary>
    Public Property lpgValGradoNo() As Boolean
        Get
            Select Case lpgImputacion
                Case 1
                    Return xlpgDebito.valGradoNo
                Case -1
                    Return xlpgCredito.valGradoNo
                Case Else
                    Return xlpgLiquidacion.valgradoNo
            End Select
        End Get
        Set(ByVal value As Boolean)
            Select Case lpgImputacion
                Case 1
                    xlpgDebito.valGradoNo = value
                Case -1
                    xlpgCredito.valGradoNo = value
                Case Else
                    xlpgLiquidacion.valgradoNo = value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The date is exchanged as eight digits in year-month-day order with no separators, and the
    ''' getter formats it the same way. Blank or Nothing input is replaced by a fixed default date
    ''' before parsing. ParseExact uses the current culture because the provider is Nothing, and any
    ''' text that does not match the pattern exactly, such as a value with dashes or a six-digit
    ''' form, throws FormatException and leaves the stored date unchanged.
    ''' </summary>
    Public Property lpgfechaPrecioOperacion() As String
        Get
            Return xlpgLiquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "20010101"
            End If
            xlpgLiquidacion.fechaPrecioOperacion = DateTime.ParseExact(value, "yyyyMMdd", Nothing)
        End Set
    End Property

    ''' <summary>
    ''' The certificate count reads 0 when the array has never been allocated, instead of failing on
    ''' Nothing.
    ''' </summary>
    Public Property lpgcertificadosItemCantidad() As Integer
        Get
            If xlpgLiquidacion.certificados Is Nothing Then
                Return 0
            End If
            Return xlpgLiquidacion.certificados.Length
        End Get
        Set(ByVal value As Integer)
            ' ReDim without Preserve replaces the array, so any certificates already filled are
            ' discarded and every slot starts as Nothing. Setting 3 gives indices 0 to 2, and
            ' setting 0 gives an empty array whose count reads 0. The count must therefore be set
            ' before the individual certificates are filled.
            ReDim xlpgLiquidacion.certificados(value - 1)
        End Set
    End Property

#End Region


#Region "Borrador de liquidación"

    ''' <summary>
    ''' The draft properties use two-way routing: lpgImputacion = 1 selects xlpgDebito, and every
    ''' other value, including 0 and -1, selects xlpgCredito. They never touch xlpgLiquidacion. With
    ''' lpgImputacion = 0 a draft property writes the credit object, while lpgFactor at the same
    ''' moment writes the settlement.
    ''' </summary>
    Public Property lpgconceptoImporteIva0() As String
        Get
            ' The getter returns early for the debit case, so the final Return only runs for the
            ' credit side.
            If lpgImputacion = 1 Then
                Return xlpgDebito.conceptoImporteIva0
            End If
            Return xlpgCredito.conceptoImporteIva0
        End Get
        Set(ByVal value As String)
            If lpgImputacion = 1 Then
                xlpgDebito.conceptoImporteIva0 = value
            Else
                xlpgCredito.conceptoImporteIva0 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same debit/credit routing for the 10.5 concept text, stored as given without conversion.
    ''' </summary>
    Public Property lpgconceptoImporteIva105() As String
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.conceptoImporteIva105
            End If
            Return xlpgCredito.conceptoImporteIva105
        End Get
        Set(ByVal value As String)
            If lpgImputacion = 1 Then
                xlpgDebito.conceptoImporteIva105 = value
            Else
                xlpgCredito.conceptoImporteIva105 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same routing for the 21 concept text. Debit and credit hold separate values, so switching
    ''' lpgImputacion exposes the other side's text.
    ''' </summary>
    Public Property lpgconceptoImporteIva21() As String
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.conceptoImporteIva21
            End If
            Return xlpgCredito.conceptoImporteIva21
        End Get
        Set(ByVal value As String)
            If lpgImputacion = 1 Then
                xlpgDebito.conceptoImporteIva21 = value
            Else
                xlpgCredito.conceptoImporteIva21 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Double amount passes through unchanged to whichever object lpgImputacion selects.
    ''' </summary>
    Public Property lpgimporteAjustarIva0() As Double
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.importeAjustarIva0
            End If
            Return xlpgCredito.importeAjustarIva0
        End Get
        Set(ByVal value As Double)
            If lpgImputacion = 1 Then
                xlpgDebito.importeAjustarIva0 = value
            Else
                xlpgCredito.importeAjustarIva0 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The blank-to-zero step and CLng run before the routing choice, so debit and credit get the
    ''' same conversion. Invalid text throws before either object is touched. For example, "250"
    ''' stores 250 on the selected side and reads back as "250".
    ''' </summary>
    Public Property lpgdiferenciaPesoNeto() As String
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.diferenciaPesoNeto.ToString
            End If
            Return xlpgCredito.diferenciaPesoNeto.ToString
        End Get
        Set(ByVal value As String)
            If value = "" Then
                value = "0"
            End If
            If lpgImputacion = 1 Then
                xlpgDebito.diferenciaPesoNeto = CLng(value)
            Else
                xlpgCredito.diferenciaPesoNeto = CLng(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Freight difference per ton is a Double written to debit or credit with no conversion or
    ''' blank handling.
    ''' </summary>
    Public Property lpgdiferenciaPrecioFleteTn() As Double
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.diferenciaPrecioFleteTn
            End If
            Return xlpgCredito.diferenciaPrecioFleteTn
        End Get
        Set(ByVal value As Double)
            If lpgImputacion = 1 Then
                xlpgDebito.diferenciaPrecioFleteTn = value
            Else
                xlpgCredito.diferenciaPrecioFleteTn = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Operation price difference follows the same Double pass-through and the same two-way
    ''' routing.
    ''' </summary>
    Public Property lpgdiferenciaPrecioOperacion() As Double
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.diferenciaPrecioOperacion
            End If
            Return xlpgCredito.diferenciaPrecioOperacion
        End Get
        Set(ByVal value As Double)
            If lpgImputacion = 1 Then
                xlpgDebito.diferenciaPrecioOperacion = value
            Else
                xlpgCredito.diferenciaPrecioOperacion = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each VAT-rate adjustment has its own flag, stored separately on debit and credit. Setting it
    ''' does not change the matching amount property.
    ''' </summary>
    Public Property lpgimporteAjustarIva0No() As Boolean
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.importeAjustarIva0No
            End If
            Return xlpgCredito.importeAjustarIva0No
        End Get
        Set(ByVal value As Boolean)
            If lpgImputacion = 1 Then
                xlpgDebito.importeAjustarIva0No = value
            Else
                xlpgCredito.importeAjustarIva0No = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the zero-rate flag, applied to the 10.5 flag of the selected side.
    ''' </summary>
    Public Property lpgimporteAjustarIva105No() As Boolean
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.importeAjustarIva105No
            End If
            Return xlpgCredito.importeAjustarIva105No
        End Get
        Set(ByVal value As Boolean)
            If lpgImputacion = 1 Then
                xlpgDebito.importeAjustarIva105No = value
            Else
                xlpgCredito.importeAjustarIva105No = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The 21 flag, like every other draft member, falls back to xlpgCredito whenever lpgImputacion
    ''' is anything but 1.
    ''' </summary>
    Public Property lpgimporteAjustarIva21No() As Boolean
        Get
            If lpgImputacion = 1 Then
                Return xlpgDebito.importeAjustarIva21No
            End If
            Return xlpgCredito.importeAjustarIva21No
        End Get
        Set(ByVal value As Boolean)
            If lpgImputacion = 1 Then
                xlpgDebito.importeAjustarIva21No = value
            Else
                xlpgCredito.importeAjustarIva21No = value
            End If
        End Set
    End Property

#End Region


End Class
