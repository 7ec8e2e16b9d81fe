Option Strict Off
Option Explicit On
#If NETFW = 20 Then
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.Serialization
#Else
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.Xml.Serialization
#End If
Imports WSAFIPFE.wsfex
Imports WSAFIPFE.wsfeb
Imports WSAFIPFE.wsfe1
Imports WSAFIPFE.wsfeCajero
Imports WSAFIPFE.wsfe2
Imports System.Web.Script.Serialization
Imports System.Math

Partial Public Class Factura

#Region "    RespuestaCAEA Fields "

    'fxRespuestaCAEA
    Public ReadOnly Property fxRespuestaCAEA() As String
        Get
            ' Unlike the table accessors below, the CAEA properties do no range check on
            ' fxIndiceItem. The caller must keep it within aFxCAEAs, or the array access throws
            ' IndexOutOfRangeException.
            Return aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA
        End Get
    End Property

    'fxRespuestaCAEAPeriodo
    Public ReadOnly Property fxRespuestaCAEAPeriodo() As Integer
        Get
            ' Integer form; fxRespuestaCAEAPeriodoS below returns the same value as text.
            Return aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo
        End Get
    End Property

    'fxRespuestaCAEAPeriodo
    Public ReadOnly Property fxRespuestaCAEAPeriodoS() As String
        Get
            ' Text form of the same period value.
            Return aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo.ToString
        End Get
    End Property

    'fxRespuestaCAEAOrden
    Public ReadOnly Property fxRespuestaCAEAOrden() As Integer
        Get
            ' Integer form; fxRespuestaCAEAOrdenS returns it as text.
            Return aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden
        End Get
    End Property

    'fxRespuestaCAEAOrden
    Public ReadOnly Property fxRespuestaCAEAOrdenS() As String
        Get
            ' Text form of the same order value.
            Return aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden.ToString
        End Get
    End Property

    'fxRespuestaCAEAFechaDesde
    Public ReadOnly Property fxRespuestaCAEAFechaDesde() As String
        Get
            ' Dates come back as eight digits, year then month then day, zero-padded. Compare them
            ' as strings of equal length rather than parsing per locale.
            Return aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde.ToString("yyyyMMdd")
        End Get
    End Property

    'fxRespuestaCAEAFechaHasta
    Public ReadOnly Property fxRespuestaCAEAFechaHasta() As String
        Get
            ' Same eight-digit year, month, day layout as FechaDesde.
            Return aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta.ToString("yyyyMMdd")
        End Get
    End Property

    'fxRespuestaCAEAFechaTopeInforme
    Public ReadOnly Property fxRespuestaCAEAFechaTopeInforme() As String
        Get
            ' Same eight-digit layout.
            Return aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme.ToString("yyyyMMdd")
        End Get
    End Property

    'fxRespuestaCAEAFechaProceso
    Public ReadOnly Property fxRespuestaCAEAFechaProceso() As String
        Get
            ' Same eight-digit layout.
            Return aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso.ToString("yyyyMMdd")
        End Get
    End Property

#End Region

#Region " Item Fields "

#Disable Warning BC42310 ' Falta una etiqueta XML para el comentario de documentación.
    ''' <summary>Item DEL ARRAY que se va a procesar (1 al n) con [ 0 al n-1 ]
    ''' </summary>
    ''' <remarks></remarks>
    Property indice() As Integer
        Get
            ' Returns iIndice exactly as stored. The getter adds no offset and no range check, so
            ' the value comes back in whatever numbering convention the caller used when setting
            ' it.
            Return iIndice
        End Get
        Set(ByVal Value As Integer)
            ' indice and f1Indice share iIndice, so setting either one changes what the other
            ' returns.
            iIndice = Value
        End Set
    End Property
    ''' <summary>Item DEL ARRAY que se va a procesar (1 al n) con [ 0 al n-1 ]
    ''' </summary>
    ''' <remarks></remarks>
    Property f1Indice() As Integer
        Get
            ' Reads the same iIndice that indice reads, so a value written through indice is
            ' returned here unchanged, and the reverse.
            Return iIndice
        End Get
        Set(ByVal Value As Integer)
            ' Same backing field as indice; the two names are interchangeable.
            iIndice = Value
        End Set
    End Property

    ''' <summary>
    ''' Para imprimir en PDF o Ticket la leyenda de verificacion de autenticidad
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Autenticidad() As String
        Get
            ' The setter below has an empty body, so any assignment is discarded and this getter
            ' returns the same fixed legend text every time.
            Return "Verificar autenticidad en http://soporte.example/Home/soporte"

        End Get
        Set(ByVal Value As String)

        End Set
    End Property


    ''' <summary>Nombre Servicio a elegir
    ''' </summary>
    ''' <remarks></remarks>
    Public Property NombreServicio() As String
        Get
            ' Returns strServicio exactly as last assigned. Nothing here trims it, validates it or
            ' supplies a default when it is empty.
            Return Me.strServicio
        End Get
        Set(ByVal Value As String)
            ' Any value is accepted, including Nothing or an empty string. Code that reads
            ' strServicio must handle those cases itself.
            Me.strServicio = Value
        End Set
    End Property

    ''' <summary>WebService Servicio AFIP Homologacion 
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DireccionServicio() As String
        Get
            ' Returns cDireccionServicio as stored. It does not fall back to DireccionServicioURL
            ' when this field is empty, so an unset test address stays unset.
            Return cDireccionServicio
        End Get
        Set(ByVal Value As String)
            ' Homologation (test) address. The production address is held separately in
            ' DireccionServicioURL.
            cDireccionServicio = Value
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of DireccionServicio kept in its own field, crpDireccionServicio. Writing one of
    ''' the two leaves the other untouched.
    ''' </summary>
    Public Property rpDireccionServicio() As String
        Get
            ' Plain read of crpDireccionServicio, with no fallback to any other address field.
            Return crpDireccionServicio
        End Get
        Set(ByVal Value As String)
            ' Stored as given, with no check on format or emptiness.
            crpDireccionServicio = Value
        End Set
    End Property

    ''' <summary>
    ''' There is no setter, so outside code cannot change this name through the property. The value
    ''' changes only when code inside the class writes strrpServicio.
    ''' </summary>
    Public ReadOnly Property rpNombreServicio() As String
        Get
            ' Read-only; strrpServicio is set elsewhere in the class.
            Return strrpServicio
        End Get
    End Property

    ''' <summary>
    ''' WebService Servicio AFIP Produccion
    ''' </summary>
    ''' <remarks>Adicionado el 20220517.</remarks>
    Public Property DireccionServicioURL() As String
        Get
            ' Returns the production address untouched. Nothing here chooses between this and
            ' DireccionServicio based on environment; callers must pick the one they want.
            Return cDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            ' Production address, held separately from DireccionServicio, so changing one leaves
            ' the other as it was.
            cDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Production address stored apart from both rpDireccionServicio and the field behind
    ''' rpDireccionServicioTextURL. Three rp addresses can therefore hold three different values.
    ''' </summary>
    Public Property rpDireccionServicioURL() As String
        Get
            ' Plain read of crpDireccionServicioURL.
            Return crpDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            ' Stored as given; setting it does not touch crpDireccionServicio or
            ' crpDireccionServicioTestURL.
            crpDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Because this property reads and writes crpDireccionServicioTestURL, any code that assigns
    ''' that field directly is visible here, and a value set here is visible to that code.
    ''' </summary>
    Public Property rpDireccionServicioTextURL() As String
        Get
            ' Getter and setter both use crpDireccionServicioTestURL despite the property name.
            Return crpDireccionServicioTestURL
        End Get
        Set(ByVal value As String)
            crpDireccionServicioTestURL = value
        End Set
    End Property

    ''' <summary>
    ''' The oc plain address and the oc production address below use separate fields, so assigning
    ''' one leaves the other as it was.
    ''' </summary>
    Public Property ocDireccionServicio() As String
        Get
            ' Plain read of cocDireccionServicio.
            Return cocDireccionServicio
        End Get
        Set(ByVal Value As String)
            cocDireccionServicio = Value
        End Set
    End Property

    ''' <summary>
    ''' Production form of the oc address, held in cocDireccionServicioURL.
    ''' </summary>
    Public Property ocDireccionServicioURL() As String
        Get
            Return cocDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cocDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' fx production address, read and written as a plain string with no validation. It is
    ''' independent of fxIndiceItem and the CAEA results above.
    ''' </summary>
    Public Property fxDireccionServicioURL() As String
        Get
            Return cfxDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cfxDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' The g, g1, g2 and g4 production addresses each have their own field. Each also has a
    ''' matching TestURL property further down with yet another field, making eight separate
    ''' strings.
    ''' </summary>
    Public Property gDireccionServicioURL() As String
        Get
            Return cgDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cgDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' g1 production address; the g1 test address is held in cg1DireccionServicioTestURL.
    ''' </summary>
    Public Property g1DireccionServicioURL() As String
        Get
            Return cg1DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cg1DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' g2 production address; the g2 test address is held in cg2DireccionServicioTestURL.
    ''' </summary>
    Public Property g2DireccionServicioURL() As String
        Get
            Return cg2DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cg2DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' g4 production address; the g4 test address is held in cg4DireccionServicioTestURL.
    ''' </summary>
    Public Property g4DireccionServicioURL() As String
        Get
            Return cg4DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cg4DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' lpg production address; its test twin is lpgDireccionServicioTestURL, backed by
    ''' clpgDireccionServicioTestURL.
    ''' </summary>
    Public Property lpgDireccionServicioURL() As String
        Get
            Return clpgDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            clpgDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' lum production address; its test twin is lumDireccionServicioTestURL, backed by
    ''' clumDireccionServicioTestURL.
    ''' </summary>
    Public Property lumDireccionServicioURL() As String
        Get
            Return clumDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            clumDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Test addresses for g, g1, g2 and g4 follow. Writing one of them never changes its production
    ''' field above, so both must be set when both are needed.
    ''' </summary>
    Public Property gDireccionServicioTestURL() As String
        Get
            Return cgDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cgDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' g1 test address, independent of g1DireccionServicioURL.
    ''' </summary>
    Public Property g1DireccionServicioTestURL() As String
        Get
            Return cg1DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cg1DireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' g2 test address, independent of g2DireccionServicioURL.
    ''' </summary>
    Public Property g2DireccionServicioTestURL() As String
        Get
            Return cg2DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cg2DireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' g4 test address, independent of g4DireccionServicioURL.
    ''' </summary>
    Public Property g4DireccionServicioTestURL() As String
        Get
            Return cg4DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cg4DireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' lpg test address, paired with lpgDireccionServicioURL but stored separately.
    ''' </summary>
    Public Property lpgDireccionServicioTestURL() As String
        Get
            Return clpgDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            clpgDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' lum test address, paired with lumDireccionServicioURL but stored separately.
    ''' </summary>
    Public Property lumDireccionServicioTestURL() As String
        Get
            Return clumDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            clumDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' lsp test address. Its production counterpart, lspDireccionServicioURL, appears after the rc
    ''' and fec test properties.
    ''' </summary>
    Public Property lspDireccionServicioTestURL() As String
        Get
            Return clspDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            clspDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' t test address, paired with tDireccionServicioURL further down.
    ''' </summary>
    Public Property tDireccionServicioTestURL() As String
        Get
            Return ctDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            ctDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike its neighbours, this property is backed by three fields. ircVersion chooses among
    ''' them on every get and every set, not once when the value is stored.
    ''' </summary>
    Public Property rcDireccionServicioTestURL() As String
        Get
            ' Both accessors route on ircVersion the same way: 1 uses the crh field, 2 the cra
            ' field, and any other value the crc field. A value set under one ircVersion is only
            ' read back while ircVersion still holds that value. If it changes between set and
            ' get, a different field is read.
            Select Case ircVersion
                ' ircVersion = 1 selects the crh test field.
                Case 1
                    Return crhDireccionServicioTestURL
                ' ircVersion = 2 selects the cra test field.
                Case 2
                    Return craDireccionServicioTestURL
            End Select
            ' Reached for every ircVersion other than 1 or 2, including 0 and negative values. For
            ' example, ircVersion = 7 reads crcDireccionServicioTestURL.
            Return crcDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            ' Example: with ircVersion = 2, assigning "A" writes craDireccionServicioTestURL. If
            ' ircVersion then becomes 0, the getter reads crcDireccionServicioTestURL and does not
            ' return "A".
            Select Case ircVersion
                Case 1
                    crhDireccionServicioTestURL = Value
                Case 2
                    craDireccionServicioTestURL = Value
                ' Case Else matches the getter's fall-through return, so both accessors use the
                ' same crc field as the default.
                Case Else
                    crcDireccionServicioTestURL = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' fec test address in its own field; fecDireccionServicioURL holds the production one.
    ''' </summary>
    Public Property fecDireccionServicioTestURL() As String
        Get
            Return cfecDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cfecDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' lsp production address, separate from the lsp test field above.
    ''' </summary>
    Public Property lspDireccionServicioURL() As String
        Get
            Return clspDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            clspDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' t production address, separate from ctDireccionServicioTestURL.
    ''' </summary>
    Public Property tDireccionServicioURL() As String
        Get
            Return ctDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            ctDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Routed by the same ircVersion as rcDireccionServicioTestURL. One ircVersion value therefore
    ''' selects the matching crh, cra or crc member of both the test pair and the production pair.
    ''' </summary>
    Public Property rcDireccionServicioURL() As String
        Get
            ' Same ircVersion routing as the test address: 1 reads crh, 2 reads cra, and anything
            ' else falls through to crc. The setter below mirrors this, so set and get must run
            ' under the same ircVersion to round-trip.
            Select Case ircVersion
                ' Example: ircVersion = 1 returns crhDireccionServicioURL.
                Case 1
                    Return crhDireccionServicioURL
                ' ircVersion = 2 returns craDireccionServicioURL.
                Case 2
                    Return craDireccionServicioURL
            End Select
            ' Every other ircVersion, for instance 3, reaches this line and returns
            ' crcDireccionServicioURL.
            Return crcDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            ' Writes the field the getter reads for the same ircVersion, so set and get round-trip
            ' only while ircVersion stays fixed.
            Select Case ircVersion
                Case 1
                    crhDireccionServicioURL = Value
                Case 2
                    craDireccionServicioURL = Value
                Case Else
                    crcDireccionServicioURL = Value
            End Select
        End Set
    End Property

    ''' <summary>
    ''' fec production address, independent of cfecDireccionServicioTestURL.
    ''' </summary>
    Public Property fecDireccionServicioURL() As String
        Get
            Return cfecDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cfecDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' f1 production address. f1DireccionServicioTestURL further down keeps the test address in a
    ''' separate field.
    ''' </summary>
    Public Property f1DireccionServicioURL() As String
        Get
            Return cf1DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cf1DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' sri test address, paired with sriDireccionServicioURL below.
    ''' </summary>
    Public Property sriDireccionServicioTestURL() As String
        Get
            Return csriDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            csriDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' cpe test address. cpe2 has its own separate fields, so the two services never share an
    ''' address through these properties.
    ''' </summary>
    Public Property cpeDireccionServicioTestURL() As String
        Get
            Return ccpeDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            ccpeDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Friend only, unlike its production counterpart cpe2DireccionServicioURL, which is Public.
    ''' </summary>
    Friend Property cpe2DireccionServicioTestURL() As String
        Get
            Return ccpe2DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            ccpe2DireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' sri production address, independent of csriDireccionServicioTestURL.
    ''' </summary>
    Public Property sriDireccionServicioURL() As String
        Get
            Return csriDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            csriDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' cpe production address, independent of ccpeDireccionServicioTestURL and of the cpe2 fields.
    ''' </summary>
    Public Property cpeDireccionServicioURL() As String
        Get
            Return ccpeDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            ccpeDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Public production address for cpe2. Its test counterpart can be reached from within the
    ''' assembly only.
    ''' </summary>
    Public Property cpe2DireccionServicioURL() As String
        Get
            Return ccpe2DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            ccpe2DireccionServicioURL = Value
        End Set
    End Property

    Public Property p1DireccionServicioURL() As String
        Get
            ' The backing field is cpD1ireccionServicioURL; keep that spelling when touching it.
            Return cpD1ireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cpD1ireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' p100 has only a production property here. p1, p5, p13 and p4 each also have a URLTest
    ''' property.
    ''' </summary>
    Public Property p100DireccionServicioURL() As String
        Get
            Return cp100DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cp100DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' p5 production address; the test one is cp5DireccionServicioTestURL.
    ''' </summary>
    Public Property p5DireccionServicioURL() As String
        Get
            Return cp5DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cp5DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' p13 production address; the test one is cp13DireccionServicioTestURL.
    ''' </summary>
    Public Property p13DireccionServicioURL() As String
        Get
            Return cp13DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cp13DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' p4 production address; the test one is cp4DireccionServicioTestURL.
    ''' </summary>
    Public Property p4DireccionServicioURL() As String
        Get
            Return cp4DireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cp4DireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' These test properties put Test at the end of the property name but in the middle of the
    ''' field name. For example, p5DireccionServicioURLTest reads cp5DireccionServicioTestURL, so
    ''' search for both spellings when renaming.
    ''' </summary>
    Public Property p1DireccionServicioURLTest() As String
        Get
            ' The field this reads is distinct from cpD1ireccionServicioURL, so the p1 production
            ' and test addresses never overwrite each other.
            Return cp1DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cp1DireccionServicioTestURL = Value
        End Set
    End Property

    Public Property p5DireccionServicioURLTest() As String
        Get
            Return cp5DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cp5DireccionServicioTestURL = Value
        End Set
    End Property

    Public Property p13DireccionServicioURLTest() As String
        Get
            Return cp13DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cp13DireccionServicioTestURL = Value
        End Set
    End Property

    Public Property p4DireccionServicioURLTest() As String
        Get
            Return cp4DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cp4DireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' cc production address; the cc test address is held in cccDireccionServicioTestURL.
    ''' </summary>
    Public Property ccDireccionServicioURL() As String
        Get
            Return cccDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cccDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' an production address; the an test address is held in canDireccionServicioTestURL.
    ''' </summary>
    Public Property anDireccionServicioURL() As String
        Get
            Return canDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            canDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' f1 test address, paired with f1DireccionServicioURL above.
    ''' </summary>
    Public Property f1DireccionServicioTestURL() As String
        Get
            Return cf1DireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cf1DireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' cc test address, stored apart from cccDireccionServicioURL.
    ''' </summary>
    Public Property ccDireccionServicioTestURL() As String
        Get
            Return cccDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cccDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' an test address, stored apart from canDireccionServicioURL.
    ''' </summary>
    Public Property anDireccionServicioTestURL() As String
        Get
            Return canDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            canDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' The b addresses come in six variants: a plain address, a production URL and a test URL, each
    ''' with a numbered second form. All six use independent fields.
    ''' </summary>
    Public Property bDireccionServicio() As String
        Get
            Return cbDireccionServicio
        End Get
        Set(ByVal Value As String)
            cbDireccionServicio = Value
        End Set
    End Property

    ''' <summary>
    ''' Numbered variant. Writing bDireccionServicio1 leaves bDireccionServicio unchanged.
    ''' </summary>
    Public Property bDireccionServicio1() As String
        Get
            Return cbDireccionServicio1
        End Get
        Set(ByVal Value As String)
            cbDireccionServicio1 = Value
        End Set
    End Property

    ''' <summary>
    ''' b production address, separate from the plain bDireccionServicio value.
    ''' </summary>
    Public Property bDireccionServicioURL() As String
        Get
            Return cbDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cbDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Second b production address in its own field, cbDireccionServicioURL1.
    ''' </summary>
    Public Property bDireccionServicioURL1() As String
        Get
            Return cbDireccionServicioURL1
        End Get
        Set(ByVal Value As String)
            cbDireccionServicioURL1 = Value
        End Set
    End Property

    ''' <summary>
    ''' b test address, separate from both b production fields.
    ''' </summary>
    Public Property bDireccionServicioTestURL() As String
        Get
            Return cbDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cbDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Here Test1 sits before URL, unlike bDireccionServicioURL1 where the 1 comes last, so search
    ''' for both spellings when changing these.
    ''' </summary>
    Public Property bDireccionServicioTest1URL() As String
        Get
            Return cbDireccionServicioTest1URL
        End Get
        Set(ByVal Value As String)
            cbDireccionServicioTest1URL = Value
        End Set
    End Property

    ''' <summary>
    ''' x addresses: a production and a test address, each with a numbered 1 variant, held in four
    ''' separate fields.
    ''' </summary>
    Public Property xDireccionServicioURL() As String
        Get
            Return cxDireccionServicioURL
        End Get
        Set(ByVal Value As String)
            cxDireccionServicioURL = Value
        End Set
    End Property

    ''' <summary>
    ''' x test address, independent of cxDireccionServicioURL.
    ''' </summary>
    Public Property xDireccionServicioTestURL() As String
        Get
            Return cxDireccionServicioTestURL
        End Get
        Set(ByVal Value As String)
            cxDireccionServicioTestURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Second x production address, independent of cxDireccionServicioURL.
    ''' </summary>
    Public Property xDireccionServicioURL1() As String
        Get
            Return cxDireccionServicioURL1
        End Get
        Set(ByVal Value As String)
            cxDireccionServicioURL1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Second x test address, independent of cxDireccionServicioTestURL.
    ''' </summary>
    Public Property xDireccionServicioTestURL1() As String
        Get
            Return cxDireccionServicioTestURL1
        End Get
        Set(ByVal Value As String)
            cxDireccionServicioTestURL1 = Value
        End Set
    End Property

    ''' <summary>
    ''' The table accessors from here on share one pattern. IndiceItem picks the row and a per-table
    ''' count bounds it; an out-of-range row yields an empty string or 0 instead of throwing.
    ''' </summary>
    Public ReadOnly Property bMonedaId() As String
        Get
            ' The valid range is 0 to bMonedaItemCantidad - 1. For example, with a count of 3,
            ' indices 0, 1 and 2 read the array and 3 returns "". With a count of 0 the range is
            ' empty, so every index yields "". The count, not the array length, bounds the read,
            ' so it must not exceed the array's size.
            If (IndiceItem >= 0) And (IndiceItem <= bMonedaItemCantidad - 1) Then
                ' VB's And does not short-circuit, so both comparisons run even when the first
                ' fails. Both are plain comparisons with no side effects, so only the combined
                ' result matters.
                Return aBMoneda(IndiceItem).id
            Else
                ' Also returned for a negative IndiceItem. For example, -1 fails the first
                ' comparison and lands here.
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bMonedaDS() As String
        Get
            ' Same bound as bMonedaId, so the id and the description of a row are read under
            ' identical conditions.
            If (IndiceItem >= 0) And (IndiceItem <= bMonedaItemCantidad - 1) Then
                Return aBMoneda(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bMonedaVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bMonedaItemCantidad - 1) Then
                ' Validity dates are returned in whatever text form the array holds. Unlike the
                ' eight-digit CAEA dates above, no date formatting happens here.
                Return aBMoneda(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bMonedaVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bMonedaItemCantidad - 1) Then
                ' Reads the same row as bMonedaVig_desde, so the pair gives a consistent range
                ' only if IndiceItem does not change between the two reads.
                Return aBMoneda(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xMonedaId() As String
        Get
            ' Export currency table: bounded by xMonedaItemCantidad, separate from the bMoneda and
            ' sMoneda counts. Each table needs its own count kept in step with its array.
            If (IndiceItem >= 0) And (IndiceItem <= xMonedaItemCantidad - 1) Then
                ' Example: with xMonedaItemCantidad = 4, IndiceItem 3 reads axMoneda(3) and
                ' IndiceItem 4 returns "".
                Return axMoneda(IndiceItem).id
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xMonedaDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xMonedaItemCantidad - 1) Then
                ' Same bound as xMonedaId, so id and description always agree on whether a row
                ' exists.
                Return axMoneda(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xMonedaVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xMonedaItemCantidad - 1) Then
                ' Start of validity as stored text, with no parsing or formatting.
                Return axMoneda(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xMonedaVig_HASTA() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xMonedaItemCantidad - 1) Then
                ' End of validity as stored text. The property name uses HASTA in capitals, unlike
                ' the b and s currency tables.
                Return axMoneda(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xMonedaMon_ctz() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xMonedaItemCantidad - 1) Then
                ' The quote is returned as stored text, and "" when out of range, so callers
                ' parsing it as a number must handle the empty case.
                Return axMoneda(IndiceItem).Mon_ctz
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xMonedaFecha_ctz() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xMonedaItemCantidad - 1) Then
                ' Quote date is returned as stored text, with no reformatting; out of range gives
                ' "".
                Return axMoneda(IndiceItem).Fecha_ctz
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Bounded by xPtoVentaItemCantidad but reads the pvo_nro field; out of range gives 0.
    ''' </summary>
    Public ReadOnly Property xPtoVenta_pve_nro() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xPtoVentaItemCantidad - 1) Then
                Return axPtoVenta(IndiceItem).pvo_nro
            Else
                ' Zero is both the out-of-range result and a possible real number, so compare
                ' IndiceItem with xPtoVentaItemCantidad when the difference matters.
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property xPtoVenta_pvo_bloqueado() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xPtoVentaItemCantidad - 1) Then
                ' Passed back as a String, and "" when out of range, so callers testing it as a
                ' flag must handle the empty case.
                Return axPtoVenta(IndiceItem).pvo_bloqueado
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xPtoVenta_pvo_fchbaja() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xPtoVentaItemCantidad - 1) Then
                ' The deactivation date comes back as text. An out-of-range index gives "" rather
                ' than any date value.
                Return axPtoVenta(IndiceItem).pvo_fchbaja
            Else
                Return ""
            End If
        End Get
    End Property

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' Modificaciones para Factura de Exportacion
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''
    Public ReadOnly Property xPais_dst_codigo() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xPaisItemCantidad - 1) Then
                ' Bounded by xPaisItemCantidad; out of range gives "".
                Return axPais(IndiceItem).codigo
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xPais_dst_ds() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xPaisItemCantidad - 1) Then
                ' Description of the same axPais row whose code xPais_dst_codigo returns.
                Return axPais(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xCuit_dst_cuit() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xCuitItemCantidad - 1) Then
                ' Bounded by xCuitItemCantidad, which must describe axPaisCuit, not axPais.
                Return axPaisCuit(IndiceItem).cuit
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xCuit_dst_ds() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xCuitItemCantidad - 1) Then
                ' Description of the same axPaisCuit row as xCuit_dst_cuit, under the same
                ' xCuitItemCantidad bound.
                Return axPaisCuit(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIdioma_idi_Id() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIdiomaItemCantidad - 1) Then
                ' Bounded by xIdiomaItemCantidad; out of range gives "".
                Return axIdioma(IndiceItem).idi_id
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIdioma_idi_ds() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIdiomaItemCantidad - 1) Then
                ' Description for the row selected by IndiceItem, bounded by xIdiomaItemCantidad
                ' like the id.
                Return axIdioma(IndiceItem).idi_ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIdioma_idi_Vig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIdiomaItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return axIdioma(IndiceItem).idi_Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIdioma_idi_Vig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIdiomaItemCantidad - 1) Then
                ' End of validity as stored text; out of range gives "".
                Return axIdioma(IndiceItem).idi_Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIncoTErms_inc_Id() As String
        Get
            ' Bounded by xIncoTermsItemCantidad; out of range gives "".
            If (IndiceItem >= 0) And (IndiceItem <= xIncoTermsItemCantidad - 1) Then
                Return axIncoTerms(IndiceItem).inc_id
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIncoTErms_inc_ds() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIncoTermsItemCantidad - 1) Then
                ' Description of the same axIncoTerms row as xIncoTErms_inc_Id.
                Return axIncoTerms(IndiceItem).inc_ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIncoTErms_inc_Vig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIncoTermsItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return axIncoTerms(IndiceItem).inc_Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xIncoTErms_inc_Vig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xIncoTermsItemCantidad - 1) Then
                ' End of validity as stored text.
                Return axIncoTerms(IndiceItem).inc_Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_expo_tex_Id() As String
        Get
            ' Bounded by xTipo_expoItemCantidad; out of range gives "".
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_expoItemCantidad - 1) Then
                Return axTipo_expo(IndiceItem).tex_id
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_expo_tex_ds() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_expoItemCantidad - 1) Then
                ' Description of the same axTipo_expo row as xTipo_expo_tex_Id.
                Return axTipo_expo(IndiceItem).tex_ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_expo_tex_Vig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_expoItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return axTipo_expo(IndiceItem).tex_Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_expo_tex_Vig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_expoItemCantidad - 1) Then
                ' End of validity as stored text.
                Return axTipo_expo(IndiceItem).tex_Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''''''''''''''''''''''''''''''''''''''''''
    '' DATOS SERVICIO DE HOMOLOGACION AFIP

    ''' <summary>Nombre servicio a homologar (wsfe - wsfex - cp ret vuelta blanca)
    ''' </summary>
    ''' <remarks></remarks>
    Public Property bNombreServicio() As String
        Get
            ' A separate field from strServicio, so NombreServicio and bNombreServicio can hold
            ' different names.
            Return Me.strbServicio
        End Get
        Set(ByVal Value As String)
            ' Stored as given. Nothing copies it into strServicio, so NombreServicio keeps
            ' whatever value it already held.
            Me.strbServicio = Value
        End Set
    End Property

    Public ReadOnly Property sMonedaId() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sMonedaItemCantidad - 1) Then
                ' Bounded by sMonedaItemCantidad, independent of the other currency tables.
                Return aSMoneda(IndiceItem).id
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sMonedaDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sMonedaItemCantidad - 1) Then
                ' Description of the same aSMoneda row as sMonedaId, under the same bound.
                Return aSMoneda(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sMonedaVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sMonedaItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return aSMoneda(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sMonedaVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sMonedaItemCantidad - 1) Then
                ' End of validity as stored text.
                Return aSMoneda(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when IndiceItem is outside 0 to bZonaItemCantidad - 1, the same sentinel a real id
    ''' of 0 would give.
    ''' </summary>
    Public ReadOnly Property bZonaId() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bZonaItemCantidad - 1) Then
                Return abZona(IndiceItem).id
            Else
                ' Worked example: with bZonaItemCantidad = 2 and IndiceItem = 2, the upper test 2
                ' <= 1 fails and this line returns 0.
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property bZonaDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bZonaItemCantidad - 1) Then
                ' Description for the same abZona row; out of range gives "" rather than 0.
                Return abZona(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bZonaVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bZonaItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return abZona(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bZonaVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bZonaItemCantidad - 1) Then
                ' End of validity as stored text.
                Return abZona(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when out of range, like the other Integer ids in this region.
    ''' </summary>
    Public ReadOnly Property bUMedId() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bUMedItemCantidad - 1) Then
                Return aBUMed(IndiceItem).id
            Else
                ' With bUMedItemCantidad = 0 the upper bound is -1, so every IndiceItem reaches
                ' this line and returns 0.
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property bUMedDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bUMedItemCantidad - 1) Then
                ' Description of the same aBUMed row as bUMedId.
                Return aBUMed(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bUMedVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bUMedItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return aBUMed(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bUMedVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bUMedItemCantidad - 1) Then
                ' End of validity as stored text.
                Return aBUMed(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property


    'XUMed Factura de Exportacion
    Public ReadOnly Property xUMed_Id() As Integer
        Get
            ' Bounded by xUMedItemCantidad; out of range gives 0.
            If (IndiceItem >= 0) And (IndiceItem <= xUMedItemCantidad - 1) Then
                ' Example: xUMedItemCantidad = 5 admits IndiceItem 0 through 4; IndiceItem 5
                ' returns 0.
                Return axUMed(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property xUMed_DS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xUMedItemCantidad - 1) Then
                ' Description of the same axUMed row as xUMed_Id.
                Return axUMed(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xUMed_Vig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xUMedItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return axUMed(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xUMed_Vig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xUMedItemCantidad - 1) Then
                ' End of validity as stored text.
                Return axUMed(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoDocID() As Integer
        Get
            ' An out-of-range index returns 0, so callers cannot tell an id of 0 from "no current
            ' item". Check the index against bTipoDocItemCantidad first when that matters.
            If (IndiceItem >= 0) And (IndiceItem <= bTipoDocItemCantidad - 1) Then
                Return aBTipoDoc(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoDocOrden() As String
        Get
            ' The property is a String but the fallback is the number 0. Under Option Strict Off
            ' this converts, so an out-of-range index yields "0" rather than "".
            If (IndiceItem >= 0) And (IndiceItem <= bTipoDocItemCantidad - 1) Then
                ' If orden is not already a String, Option Strict Off lets it convert implicitly
                ' on return, so callers always receive text.
                Return aBTipoDoc(IndiceItem).orden
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoDocDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoDocItemCantidad - 1) Then
                ' Description for the row; out of range gives "", unlike bTipoDocOrden, which
                ' gives "0".
                Return aBTipoDoc(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoDocVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoDocItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return aBTipoDoc(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoDocVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoDocItemCantidad - 1) Then
                ' End of validity as stored text.
                Return aBTipoDoc(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoDocID() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoDocItemCantidad - 1) Then
                ' Bounded by sTipoDocItemCantidad; out of range gives 0.
                Return asTipoDoc(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoDocDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoDocItemCantidad - 1) Then
                ' Description of the same asTipoDoc row as sTipoDocID.
                Return asTipoDoc(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoDocVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoDocItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return asTipoDoc(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoDocVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoDocItemCantidad - 1) Then
                ' End of validity as stored text.
                Return asTipoDoc(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoIvaId() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoIvaItemCantidad - 1) Then
                ' Bounded by bTipoIvaItemCantidad; out of range gives 0.
                Return abTipoIva(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoIvaDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoIvaItemCantidad - 1) Then
                ' Description of the same abTipoIva row as bTipoIvaId.
                Return abTipoIva(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoIvaVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoIvaItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return abTipoIva(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipoIvaVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipoIvaItemCantidad - 1) Then
                ' End of validity as stored text.
                Return abTipoIva(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoIvaId() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoIvaItemCantidad - 1) Then
                ' Bounded by sTipoIvaItemCantidad; out of range gives 0.
                Return asTipoIva(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoIvaDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoIvaItemCantidad - 1) Then
                ' Description of the same asTipoIva row as sTipoIvaId.
                Return asTipoIva(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoIvaVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoIvaItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return asTipoIva(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property sTipoIvaVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= sTipoIvaItemCantidad - 1) Then
                ' End of validity as stored text.
                Return asTipoIva(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipo_cpteId() As Integer
        Get
            ' Bounded by bTipo_CbteItemCantidad while reading aBTipo_cpte. The bTipo_cbte
            ' properties below read the same pair.
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return aBTipo_cpte(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property bTipo_cpteDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                ' Description of the same aBTipo_cpte row as bTipo_cpteId.
                Return aBTipo_cpte(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipo_cpteVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return aBTipo_cpte(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property bTipo_cpteVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                ' End of validity as stored text.
                Return aBTipo_cpte(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Reads the same array and count as bTipo_cpteId, so both names always return identical
    ''' values.
    ''' </summary>
    Public ReadOnly Property bTipo_cbteId() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return aBTipo_cpte(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same source as bTipo_cpteDS.
    ''' </summary>
    Public ReadOnly Property bTipo_cbteDS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return aBTipo_cpte(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same source as bTipo_cpteVig_desde.
    ''' </summary>
    Public ReadOnly Property bTipo_cbteVig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return aBTipo_cpte(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same source as bTipo_cpteVig_hasta.
    ''' </summary>
    Public ReadOnly Property bTipo_cbteVig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= bTipo_CbteItemCantidad - 1) Then
                Return aBTipo_cpte(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_cbte_Orden() As Integer
        Get
            ' Example: with xTipo_CbteItemCantidad = 3, IndiceItem 2 reads axTipo_cbte(2).orden
            ' and IndiceItem 3 returns 0.
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_CbteItemCantidad - 1) Then
                ' Bounded by xTipo_CbteItemCantidad; out of range gives 0, like the id.
                Return axTipo_cbte(IndiceItem).orden
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_cbte_Id() As Integer
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_CbteItemCantidad - 1) Then
                ' Out of range gives 0.
                Return axTipo_cbte(IndiceItem).id
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_cbte_DS() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_CbteItemCantidad - 1) Then
                ' Description of the same axTipo_cbte row as xTipo_cbte_Id; out of range gives "".
                Return axTipo_cbte(IndiceItem).ds
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_cbte_Vig_desde() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_CbteItemCantidad - 1) Then
                ' Start of validity as stored text.
                Return axTipo_cbte(IndiceItem).Vig_Desde
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property xTipo_cbte_Vig_hasta() As String
        Get
            If (IndiceItem >= 0) And (IndiceItem <= xTipo_CbteItemCantidad - 1) Then
                ' End of validity as stored text, bounded by xTipo_CbteItemCantidad like the rest
                ' of this table.
                Return axTipo_cbte(IndiceItem).Vig_hasta
            Else
                Return ""
            End If
        End Get
    End Property
#Enable Warning BC42310 ' Falta una etiqueta XML para el comentario de documentación.
#End Region

End Class
