' Exposes the invoice object's state as properties: build-number and license lookups, QR payload
' builders, proxy settings, web-service result fields, item counts and ticket-validity checks. The
' QR builders copy the invoice's date, point of sale, voucher type and number, amount, currency,
' rate, recipient document and authorization code into an f1qrjson object and serialize it to JSON
' with JavaScriptSerializer. The matching ...Texto64 properties Base64-encode that JSON. The
' license properties read two license objects, oLicencia and oLicenciaJava, and return neutral
' defaults when they are Nothing. Most remaining members only read or write backing fields that
' other members of this partial class share.
Imports System.Web.Script.Serialization

Partial Public Class Factura
    ' públicas

#Region "Variables de Factura Electonica Version 1.0"
#Region "Variables de la cabecera (comunes a todos los formatos)"

    Public ReadOnly Property revision() As String
        Get
            ' GetExecutingAssembly returns the assembly holding this class, so this is the
            ' library's own file version, not the version of the program that hosts it.
            Return FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location).FileVersion

        End Get
    End Property

    Public ReadOnly Property rutapredeterminada() As String
        Get

            ' Gives the license file's folder when the file exists. Otherwise it returns a fixed
            ' message text, not an empty string, so a caller must compare against that text to
            ' tell the two cases apart.
            If IO.File.Exists(RutaArchivoLicencia) Then
                Return My.Computer.FileSystem.GetFileInfo(RutaArchivoLicencia).DirectoryName
            Else
                Return "No hay archivo licencia..."
            End If


        End Get
    End Property

    ''' <summary>
    ''' Builds the QR JSON for the F1 path from the request's detail fields and the last response.
    ''' It is read on demand, so it reflects the fields as they are at the moment of the read.
    ''' </summary>
    Public ReadOnly Property f1qrTexto() As String

        Get
            Dim f1qr As New f1qrjson
            f1qr.ver = qrVersion
            ' The date must be at least eight characters in yyyyMMdd form, for example "12345678"
            ' becomes "1234-56-78". A shorter string throws ArgumentOutOfRangeException and
            ' Nothing throws NullReferenceException.
            f1qr.fecha = Me.F1DetalleCbteFch.Substring(0, 4) & "-" & F1DetalleCbteFch.Substring(4, 2) & "-" & F1DetalleCbteFch.Substring(6, 2)
            f1qr.cuit = Me.strCuit
            f1qr.ptoVta = Me.F1CabeceraPtoVta
            f1qr.tipoCmp = Me.F1CabeceraCbteTipo
            f1qr.nroCmp = Me.F1DetalleCbteDesde
            f1qr.importe = Me.F1DetalleImpTotal
            f1qr.moneda = Me.F1DetalleMonIdS
            f1qr.ctz = Me.F1DetalleMonCotiz
            f1qr.tipoDocRec = Me.F1DetalleDocTipo
            ' An empty recipient document number is sent as 0 so the JSON always carries a value.
            If Me.F1DetalleDocNro = "" Then
                f1qr.nroDocRec = 0
            Else
                f1qr.nroDocRec = Me.F1DetalleDocNro
            End If
            f1qr.tipoCodAut = Me.F1Detalleqrtipocodigo
            ' The authorization code is taken from the response only when the response has at
            ' least one record and a non-empty CAE. Before a successful request, or when the CAE
            ' is blank, the code is 0.
            If Me.F1RespuestaCantidadReg > 0 Then
                If Me.F1RespuestaDetalleCae = "" Then
                    f1qr.codAut = 0
                Else
                    f1qr.codAut = Me.F1RespuestaDetalleCae
                End If

            Else
                f1qr.codAut = 0
            End If

            ' JavaScriptSerializer writes f1qrjson's public members as a JSON object. The string
            ' is returned as is; f1qrTexto64 encodes it for the URL.
            Dim js As New JavaScriptSerializer()
            Return js.Serialize(f1qr)
        End Get
    End Property

    ''' <summary>
    ''' Same payload for the fx fields. The recipient's document type and number can be suppressed
    ''' with the ...NO flags, and the CAE comes from fxRespuestaCAE with no record-count check.
    ''' </summary>
    Public ReadOnly Property fxqrTexto() As String
        Get
            Dim f1qr As New f1qrjson
            f1qr.ver = qrVersion
            f1qr.fecha = Me.fxFechaEmision.Substring(0, 4) & "-" & fxFechaEmision.Substring(4, 2) & "-" & fxFechaEmision.Substring(6, 2)
            f1qr.cuit = Me.strCuit
            f1qr.ptoVta = Me.fxNumeroPuntoVenta
            f1qr.tipoCmp = Me.fxCodigoTipoComprobante
            f1qr.nroCmp = Me.fxNumeroComprobante
            f1qr.importe = Me.fxImporteTotal
            f1qr.moneda = Me.fxCodigoMonedaS
            f1qr.ctz = Me.fxCotizacionMoneda
            ' When fxCodigoTipoDocumentoNO is set, 0 is sent even if a document type was loaded.
            If Me.fxCodigoTipoDocumentoNO Then
                f1qr.tipoDocRec = 0
            Else
                f1qr.tipoDocRec = Me.fxCodigoTipoDocumento
            End If

            ' The number is 0 when the suppress flag is set or the field is empty. The flag is
            ' tested first, so a filled number is still dropped when the flag is on.
            If Me.fxNumeroDocumentoNO Then
                f1qr.nroDocRec = 0
            ElseIf Me.fxNumeroDocumento = "" Then
                f1qr.nroDocRec = 0
            Else
                f1qr.nroDocRec = Me.fxNumeroDocumento
            End If

            f1qr.tipoCodAut = Me.fxqrTipoCodigo
            ' Unlike the F1 builders, the fallback here is the string "0", not the number 0.
            If Me.fxRespuestaCAE = "" Then
                f1qr.codAut = "0"
            Else
                f1qr.codAut = Me.fxRespuestaCAE
            End If

            Dim js As New JavaScriptSerializer()
            Return js.Serialize(f1qr)
        End Get
    End Property


    ''' <summary>
    ''' QR payload for the b fields. The voucher number comes from the response
    ''' (bRespuestaCbte_numero), so it is only meaningful after the service has answered.
    ''' </summary>
    Public ReadOnly Property bqrTexto() As String
        Get
            Dim f1qr As New f1qrjson
            f1qr.ver = qrVersion
            ' Same yyyyMMdd precondition as the other builders: bFecha_cbte needs at least eight
            ' characters.
            f1qr.fecha = Me.bFecha_cbte.Substring(0, 4) & "-" & bFecha_cbte.Substring(4, 2) & "-" & bFecha_cbte.Substring(6, 2)
            f1qr.cuit = Me.strCuit
            f1qr.ptoVta = Me.bPunto_vta
            f1qr.tipoCmp = Me.bTipo_cbte
            f1qr.nroCmp = Me.bRespuestaCbte_numero
            f1qr.importe = Me.bImp_total
            f1qr.moneda = Me.bImp_moneda_id
            f1qr.ctz = Me.bImp_moneda_ctz
            If Me.fxCodigoTipoDocumentoNO Then
                f1qr.tipoDocRec = 0
            Else
                f1qr.tipoDocRec = Me.fxCodigoTipoDocumento
            End If
            f1qr.tipoDocRec = CInt(Me.bTipo_Doc.ToString)
            If Me.bNro_doc = "" Then
                f1qr.nroDocRec = 0
            Else
                f1qr.nroDocRec = Me.bNro_doc
            End If
            ' The authorization type is fixed to "E" here, while the other builders take it from a
            ' qrtipocodigo field.
            f1qr.tipoCodAut = "E"
            ' A blank bRespuestaCAE is sent as "0".
            If Me.bRespuestaCAE = "" Then
                f1qr.codAut = "0"
            Else
                f1qr.codAut = Me.bRespuestaCAE
            End If

            Dim js As New JavaScriptSerializer()
            Return js.Serialize(f1qr)
        End Get
    End Property

    ''' <summary>
    ''' Identical to fxqrTexto except that the authorization code is read from fxRespuestaCAEA
    ''' instead of fxRespuestaCAE. Keep the two in step when changing either one.
    ''' </summary>
    Public ReadOnly Property fxqrcaeaTexto() As String
        Get
            Dim f1qr As New f1qrjson
            f1qr.ver = qrVersion
            f1qr.fecha = Me.fxFechaEmision.Substring(0, 4) & "-" & fxFechaEmision.Substring(4, 2) & "-" & fxFechaEmision.Substring(6, 2)
            f1qr.cuit = Me.strCuit
            f1qr.ptoVta = Me.fxNumeroPuntoVenta
            f1qr.tipoCmp = Me.fxCodigoTipoComprobante
            f1qr.nroCmp = Me.fxNumeroComprobante
            f1qr.importe = Me.fxImporteTotal
            f1qr.moneda = Me.fxCodigoMonedaS
            f1qr.ctz = Me.fxCotizacionMoneda
            If Me.fxCodigoTipoDocumentoNO Then
                f1qr.tipoDocRec = 0
            Else
                f1qr.tipoDocRec = Me.fxCodigoTipoDocumento
            End If

            If Me.fxNumeroDocumentoNO Then
                f1qr.nroDocRec = 0
            ElseIf Me.fxNumeroDocumento = "" Then
                f1qr.nroDocRec = 0
            Else
                f1qr.nroDocRec = Me.fxNumeroDocumento
            End If

            f1qr.tipoCodAut = Me.fxqrTipoCodigo
            ' When no CAEA has been received, the code falls back to "0".
            If Me.fxRespuestaCAEA = "" Then
                f1qr.codAut = "0"
            Else
                f1qr.codAut = Me.fxRespuestaCAEA
            End If

            Dim js As New JavaScriptSerializer()
            Return js.Serialize(f1qr)
        End Get
    End Property

    ''' <summary>
    ''' Identical to f1qrTexto except that the code is F1RespuestaDetalleCAEA. It is still gated on
    ''' F1RespuestaCantidadReg being greater than 0.
    ''' </summary>
    Public ReadOnly Property f1qrcaeaTexto() As String
        Get
            Dim f1qr As New f1qrjson
            f1qr.ver = qrVersion
            f1qr.fecha = Me.F1DetalleCbteFch.Substring(0, 4) & "-" & F1DetalleCbteFch.Substring(4, 2) & "-" & F1DetalleCbteFch.Substring(6, 2)
            f1qr.cuit = Me.strCuit
            f1qr.ptoVta = Me.F1CabeceraPtoVta
            f1qr.tipoCmp = Me.F1CabeceraCbteTipo
            f1qr.nroCmp = Me.F1DetalleCbteDesde
            f1qr.importe = Me.F1DetalleImpTotal
            f1qr.moneda = Me.F1DetalleMonIdS
            f1qr.ctz = Me.F1DetalleMonCotiz
            f1qr.tipoDocRec = Me.F1DetalleDocTipo
            If Me.F1DetalleDocNro = "" Then
                f1qr.nroDocRec = 0
            Else
                f1qr.nroDocRec = Me.F1DetalleDocNro
            End If
            f1qr.tipoCodAut = Me.F1Detalleqrtipocodigo
            If Me.F1RespuestaCantidadReg > 0 Then
                If Me.F1RespuestaDetalleCAEA = "" Then
                    f1qr.codAut = 0
                Else
                    f1qr.codAut = Me.F1RespuestaDetalleCAEA
                End If

            Else
                f1qr.codAut = 0
            End If

            Dim js As New JavaScriptSerializer()
            Return js.Serialize(f1qr)
        End Get
    End Property
    ''' <summary>
    ''' Variant for a code supplied by the caller: codAut comes straight from F1DetalleCAEA on the
    ''' request side, with no response check and no empty-string fallback.
    ''' </summary>
    Public ReadOnly Property f1qrmanualTexto() As String
        Get
            Dim f1qr As New f1qrjson
            f1qr.ver = qrVersion
            f1qr.fecha = Me.F1DetalleCbteFch.Substring(0, 4) & "-" & F1DetalleCbteFch.Substring(4, 2) & "-" & F1DetalleCbteFch.Substring(6, 2)
            f1qr.cuit = Me.strCuit
            f1qr.ptoVta = Me.F1CabeceraPtoVta
            f1qr.tipoCmp = Me.F1CabeceraCbteTipo
            f1qr.nroCmp = Me.F1DetalleCbteDesde
            f1qr.importe = Me.F1DetalleImpTotal
            f1qr.moneda = Me.F1DetalleMonIdS
            f1qr.ctz = Me.F1DetalleMonCotiz
            f1qr.tipoDocRec = Me.F1DetalleDocTipo
            If Me.F1DetalleDocNro = "" Then
                f1qr.nroDocRec = 0
            Else
                f1qr.nroDocRec = Me.F1DetalleDocNro
            End If
            f1qr.tipoCodAut = Me.F1Detalleqrtipocodigo
            ' Whatever F1DetalleCAEA holds, including an empty string or Nothing, goes into the
            ' JSON unchanged.
            f1qr.codAut = Me.F1DetalleCAEA
            Dim js As New JavaScriptSerializer()
            Return js.Serialize(f1qr)
        End Get
    End Property

    Public ReadOnly Property f1qrTexto64() As String
        Get
            Dim textoQR As String = ""
            ' ASCII encoding turns any non-ASCII character in the JSON into "?". The Base64 text
            ' of the bytes is what goes after the QR base URL.
            Dim bytes() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.f1qrTexto)
            Return Convert.ToBase64String(bytes)
        End Get
    End Property

    Public ReadOnly Property fxqrcaeaTexto64() As String
        Get
            Dim textoQR As String = ""
            ' Encodes the CAEA variant of the fx payload the same way, ASCII bytes then Base64.
            Dim bytes() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.fxqrcaeaTexto)
            Return Convert.ToBase64String(bytes)
        End Get
    End Property

    Public ReadOnly Property fxqrTexto64() As String
        Get
            Dim textoQR As String = ""
            ' Base64 of the fx CAE payload. Reading this property rebuilds the JSON from the
            ' current fields.
            Dim bytes() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.fxqrTexto)
            Return Convert.ToBase64String(bytes)
        End Get
    End Property

    Public ReadOnly Property bqrTexto64() As String
        Get
            Dim textoQR As String = ""
            ' Base64 of the b payload, which needs the b response fields filled in first.
            Dim bytes() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.bqrTexto)
            Return Convert.ToBase64String(bytes)
        End Get
    End Property
    Public ReadOnly Property f1qrmanualTexto64() As String
        Get
            Dim textoQR As String = ""
            ' Base64 of the manual-code payload, so the F1DetalleCAEA value must already be set.
            Dim bytes() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.f1qrmanualTexto)
            Return Convert.ToBase64String(bytes)
        End Get
    End Property

    Public ReadOnly Property f1qrcaeaTexto64() As String
        Get
            Dim textoQR As String = ""
            ' Base64 of the F1 CAEA payload.
            Dim bytes() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Me.f1qrcaeaTexto)
            Return Convert.ToBase64String(bytes)
        End Get
    End Property
    Public ReadOnly Property f1qrURL() As String
        Get
            ' Fixed base URL that the Base64 payloads are appended to when the QR content is
            ' formed.
            Return "https://www.afip.gob.ar/fe/qr/"
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Reports only whether a license object is loaded. It does not look at dates, CUIT or limits;
    ''' LicenciaFechaValida and LicenciaDatosValida check those.
    ''' </summary>
    Public ReadOnly Property LicenciaArchivoValido() As Boolean
        Get
            If oLicencia Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get

    End Property

    ''' <summary>
    ''' Friend, so code inside this assembly can read the license object while outside callers see
    ''' only the Licencia... accessors below.
    ''' </summary>
    Friend ReadOnly Property Licencia() As SClicencia
        Get
            Return oLicencia
        End Get
    End Property

    Public ReadOnly Property LicenciaVersion As Integer
        Get
            '0=Error de licencia ,
            '1=Licencia de uso. Fecha hasta un determinado valor
            '2=Licencia con uso por transacciones 
            '3=licencia de uso hasta fecha x transacciones


            If Not Me.oLicenciaJava Is Nothing Then
                ' oLicenciaJava takes priority over oLicencia. With it present, the creacion value
                ' "hoy" selects 2 and any other value, including "", selects 3. Only when it is
                ' Nothing does a loaded oLicencia give 1, and with neither loaded the result is 0.
                If Me.LicenciaCreacion = "hoy" Then
                    Return 2
                Else
                    Return 3
                End If

            ElseIf Not Me.oLicencia Is Nothing Then
                Return 1
            Else
                Return 0
            End If

        End Get

    End Property

    Public ReadOnly Property LicenciaCodigo() As String
        Get
            ' Returns "" instead of Nothing when no license is loaded, so callers can concatenate
            ' or compare without a null check.
            If Not Me.Licencia Is Nothing Then
                Return Me.Licencia.Codigo
            Else
                Return ""
            End If

        End Get

    End Property

    Public ReadOnly Property LicenciaDatos() As String
        Get
            ' Holds the license's data text, which LicenciaDatosValida compares with the CUIT.
            If Not Me.Licencia Is Nothing Then
                Return Me.Licencia.Datos
            Else
                Return ""
            End If

        End Get

    End Property

    Public ReadOnly Property LicenciaCreacion() As String
        Get
            ' Read by LicenciaVersion to tell type 2 from type 3. The value is "" when
            ' oLicenciaJava is Nothing.
            If Not Me.oLicenciaJava Is Nothing Then
                Return Me.oLicenciaJava.creacion
            Else
                Return ""
            End If

        End Get

    End Property

    Public ReadOnly Property LicenciaDatosValida() As Boolean
        Get
            If Not Me.Licencia Is Nothing Then
                ' The license counts as valid only if its data text equals the configured cuit
                ' after trimming both. A cuit of Nothing would throw on .Trim, so cuit must be set
                ' before this property is read.
                If Me.LicenciaDatos.Trim = cuit.Trim Then
                    Return True
                Else
                    Return False

                End If
            Else
                Return False

            End If


        End Get
    End Property

    Public ReadOnly Property LicenciaFecha() As Date
        Get
            If Not Me.Licencia Is Nothing Then

                ' With no license the getter returns a fixed early date. The string is converted
                ' to Date by Visual Basic's implicit conversion; the day and month are both 01, so
                ' day-first and month-first readings give the same date.
                Return Me.Licencia.Fecha

            Else
                Return "01/01/1900"

            End If


        End Get
    End Property


    Public ReadOnly Property LicenciaFechas As String
        Get
            Dim sfecha As String
            If Not Me.Licencia Is Nothing Then
                Try

                    ' Formatted day first with dashes, for example day 5 of month 3 gives "05-03-"
                    ' plus the four-digit year.
                    sfecha = Licencia.Fecha.ToString("dd-MM-yyyy")
                Catch ex As Exception
                    ' If formatting fails, a fixed dashed string is returned instead of throwing.
                    sfecha = "01-01-2000"
                End Try



            Else
                ' With no license the result uses slashes instead of dashes, so code that parses
                ' this string must accept both forms.
                Return "01/01/1900"


            End If
            Return sfecha


        End Get
    End Property

    ''' <summary>
    ''' The check is inclusive of the end date. A dFecha equal to Hasta is still valid, and only a
    ''' date strictly later fails. With no license it is always False.
    ''' </summary>
    ReadOnly Property LicenciaFechaValida(ByVal dFecha As Date) As Boolean
        Get
            If Not Me.Licencia Is Nothing Then
                If dFecha > Me.Licencia.Hasta Then
                    Return False
                Else
                    Return True

                End If
            Else
                Return False

            End If


        End Get
    End Property

    Public ReadOnly Property LicenciaHasta() As Date
        Get
            If Not Me.Licencia Is Nothing Then
                ' Without a license the same fixed early date as LicenciaFecha is returned,
                ' through the same implicit string-to-Date conversion.
                Return Me.Licencia.Hasta

            Else
                Return "01/01/1900"

            End If

        End Get
    End Property


    Public ReadOnly Property LicenciaHastaS() As String
        Get
            Dim sfecha As String
            If Not Me.Licencia Is Nothing Then
                Try

                    ' Same dd-MM-yyyy formatting as LicenciaFechas, but the fallback after an
                    ' exception is the slashed fixed string.
                    sfecha = Licencia.Hasta.ToString("dd-MM-yyyy")
                Catch ex As Exception
                    sfecha = "01/01/1900"
                End Try


            Else
                Return "01/01/1900"

            End If
            Return sfecha
        End Get
    End Property

    Public ReadOnly Property LicenciaValor() As Integer
        Get
            If Not Me.Licencia Is Nothing Then
                ' Returns 0 with no license, the same value as a license whose valor is 0, so a 0
                ' alone does not show whether a license is loaded.
                Return Me.Licencia.valor
            Else
                Return 0

            End If

        End Get
    End Property

    Public ReadOnly Property strLicenciaValor() As String
        Get
            If Not Me.Licencia Is Nothing Then
                Return Me.Licencia.valor.ToString
            Else
                ' The Integer 0 is converted implicitly to the String "0", so callers get "0", not
                ' "", when no license exists.
                Return 0

            End If

        End Get
    End Property

    Public ReadOnly Property LicenciaLimite() As Integer
        Get
            If Not Me.Licencia Is Nothing Then


                ' Reads Limite and gives 0 with no license, so a caller comparing LicenciaUsado
                ' with LicenciaLimite sees 0 against 0 in that case.
                Return Me.Licencia.Limite
            Else
                Return 0
            End If

        End Get
    End Property


    Public ReadOnly Property LicenciaUsado() As Integer
        Get
            If Not Me.Licencia Is Nothing Then
                ' Usage count from the license object, 0 when none is loaded.
                Return Me.Licencia.Usado
            Else
                Return 0
            End If

        End Get
    End Property


#Region "Configuración"

    ''' <summary>
    ''' Plain accessor over iqrformato. Nothing in this file checks the range or reads the value.
    ''' </summary>
    Public Property f1detalleqrformato() As Integer
        Get
            Return iqrformato
        End Get
        Set(ByVal value As Integer)
            iqrformato = value
        End Set
    End Property

    ''' <summary>
    ''' Plain accessor over iqrtolerancia, with no validation here.
    ''' </summary>
    Public Property f1detalleqrtolerancia() As Integer
        Get
            Return iqrtolerancia
        End Get
        Set(ByVal value As Integer)
            iqrtolerancia = value
        End Set
    End Property

    ''' <summary>
    ''' Plain accessor over iqrresolucion, with no validation here.
    ''' </summary>
    Public Property f1detalleqrresolucion() As Integer
        Get
            Return iqrresolucion
        End Get
        Set(ByVal value As Integer)
            iqrresolucion = value
        End Set
    End Property


    ' <summary>
    ' Clase a utilizar en caso que se necesite cambiar el nombre de usuario para conexiones a través de proxy's
    ' </summary>
    Public Property ProxyUserName() As String
        Get
            ' The proxy settings are stored only. Nothing in this file applies them to a
            ' connection.
            Return strProxyUserName
        End Get
        Set(ByVal value As String)
            strProxyUserName = value
        End Set
    End Property

    Public Property ProxyDomain() As String
        Get
            ' Stored as given; an empty or Nothing domain passes through unchanged.
            Return strProxyDomain
        End Get

        Set(ByVal value As String)
            strProxyDomain = value
        End Set
    End Property

    ' <summary>
    ' Clase a utilizar en caso q se necesite cambiar el nombre del host al cual conectarse para salir a través de internet
    ' </summary>
    Public Property ProxyHost() As String
        Get
            ' Stored as given for other members of the class to read.
            Return strProxyHost
        End Get
        Set(ByVal value As String)
            strProxyHost = value
        End Set
    End Property

    Public Property ProxyPort() As Integer
        Get
            ' The Integer is kept in a field whose name starts with str. The value goes straight
            ' through with no range check.
            Return strProxyPort
        End Get
        Set(ByVal value As Integer)
            strProxyPort = value
        End Set
    End Property


    Public Property ProxyUserPassword() As String
        Get
            ' Kept in memory as plain text and returned unchanged by the getter.
            Return strProxyUserPassword
        End Get
        Set(ByVal value As String)
            strProxyUserPassword = value
        End Set
    End Property

#End Region

#Region "Variables Generales"

    Public ReadOnly Property dRespuestaCodError() As Integer
        Get
            ' Error code from the last response, exposed read-only. Nothing in this file assigns
            ' it.
            Return strdRespuestaCodError
        End Get
    End Property

    Public ReadOnly Property dRespuestaDescError() As String
        Get
            ' Error text matching dRespuestaCodError.
            Return strdRespuestaDescError
        End Get
    End Property

    Public ReadOnly Property xRespuestaMonedaCtz() As Double
        Get
            ' Exchange rate from the last currency-rate response, exposed read-only.
            Return nxRespuestaMonedaCtz
        End Get
    End Property


    Public ReadOnly Property xRespuestaMonedaCtzFecha() As String
        Get
            ' Date text of that rate, returned exactly as stored.
            Return strxRespuestaMonedaCtzFecha
        End Get
    End Property

#End Region

    Public ReadOnly Property ArchivoXMLError() As String
        Get
            ' Read-only here; this file never assigns it.
            Return strArchivoXMLError
        End Get
    End Property

    Public ReadOnly Property ArchivoQRError() As String
        Get
            ' Read-only here; this file never assigns it.
            Return strArchivoQRError
        End Get
    End Property

    Public Property qrVersion() As Integer
        Get
            ' Goes into the ver member of every QR payload built above, so change it before
            ' reading any ...Texto property.
            Return iqrversion
        End Get
        Set(ByVal value As Integer)
            iqrversion = value
        End Set
    End Property


    Public Property ArchivoXMLRecibido() As String
        Get
            ' Plain read/write accessor over its backing field.
            Return strArchivoXMLRecibido
        End Get
        Set(ByVal value As String)
            strArchivoXMLRecibido = value
        End Set
    End Property


    Public Property ArchivoXMLNativo() As Boolean
        Get
            ' Plain Boolean flag; nothing in this file reads it.
            Return bArchivoXMLNativo
        End Get
        Set(ByVal value As Boolean)
            bArchivoXMLNativo = value
        End Set
    End Property


    Public Property ArchivoError() As String
        Get
            ' Plain read/write accessor.
            Return strArchivoError
        End Get
        Set(ByVal value As String)
            strArchivoError = value
        End Set
    End Property


    Public Property ArchivoXMLEnviado() As String
        Get
            ' Plain read/write accessor.
            Return strArchivoXMLEnviado
        End Get
        Set(ByVal value As String)
            strArchivoXMLEnviado = value
        End Set
    End Property


    Public Property ArchivoSOAPEnviado() As String
        Get
            ' Does not use a field of its own: both get and set go through
            ' GetRawResponseSoapExtension.ArchivoSOAPEnviado, so the value lives there.
            Return GetRawResponseSoapExtension.ArchivoSOAPEnviado
        End Get
        Set(ByVal value As String)
            GetRawResponseSoapExtension.ArchivoSOAPEnviado = value
        End Set
    End Property


#Region "Variables Cant"

    ' prueba --> 1,  homologacion  -->2 y  producion -->3.
    Public Property paso() As Integer
        Get
            ' Plain accessor over iPaso. The setter does not check the value against the three
            ' listed codes.
            Return iPaso
        End Get
        Set(ByVal value As Integer)
            iPaso = value
        End Set
    End Property


    Public ReadOnly Property bMonedaItemCantidad() As Integer
        Get
            ' The ...ItemCantidad properties below are read-only counts. Nothing in this file
            ' assigns their fields.
            Return ibMonedaItemCantidad
        End Get
    End Property

    Public ReadOnly Property xMonedaItemCantidad() As Integer
        Get
            Return ixMonedaItemCantidad
        End Get
    End Property

    Public ReadOnly Property xPtoVentaItemCantidad() As Integer
        Get
            ' Number of points of sale in the last list for the x path.
            Return ixPtoVentaItemCantidad
        End Get
    End Property


    Public ReadOnly Property xIdiomaItemCantidad() As Integer
        Get
            Return ixIdiomaItemCantidad
        End Get

    End Property

    Public ReadOnly Property xTipo_expoItemCantidad() As Integer
        Get
            Return ixTipo_expoItemCantidad
        End Get

    End Property

    Public ReadOnly Property xIncoTermsItemCantidad() As Integer
        Get
            Return ixIncoTermsItemCantidad
        End Get

    End Property

    Public ReadOnly Property xPaisItemCantidad() As Integer
        Get
            Return ixPaisItemCantidad
        End Get

    End Property

    Public ReadOnly Property xCuitItemCantidad() As Integer
        Get
            Return ixCuitItemCantidad
        End Get

    End Property

    Public ReadOnly Property sMonedaItemCantidad() As Integer
        Get
            Return isMonedaItemCantidad
        End Get
    End Property

    Public ReadOnly Property bTipo_CbteItemCantidad() As Integer
        Get
            Return ibTipo_CbteItemCantidad
        End Get
    End Property

    Public ReadOnly Property xTipo_CbteItemCantidad() As Integer
        Get
            Return ixTipo_CbteItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1TiposCbteItemCantidad() As Integer
        Get
            ' Number of voucher types in the last F1 list.
            Return if1TiposCbteItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1TiposActividadItemCantidad() As Integer
        Get
            Return if1TiposActividadItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1CondicionivaItemCantidad() As Integer
        Get
            Return if1TiposActividadItemCantidad
        End Get
    End Property

    Public ReadOnly Property fxListaItemCantidad() As Integer
        Get
            ' Number of entries in the last fx list.
            Return ifxListaItemCantidad
        End Get

    End Property

    Public ReadOnly Property ocListaItemCantidad() As Integer
        Get
            Return iocListaItemCantidad
        End Get

    End Property

    Public ReadOnly Property f1TiposTributoItemCantidad() As Integer
        Get
            Return if1TiposTributoItemCantidad
        End Get
    End Property


    Public ReadOnly Property f1TiposOpcionalItemCantidad() As Integer
        Get
            Return if1TiposOpcionalItemCantidad
        End Get
    End Property


    Public ReadOnly Property f1TiposMonedaItemCantidad() As Integer
        Get
            Return if1TiposMonedaItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1TiposIvaItemCantidad() As Integer
        Get
            Return if1TiposIvaItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1TiposDocItemCantidad() As Integer
        Get
            Return if1TiposDocItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1PtosVentaItemCantidad() As Integer
        Get
            Return if1PtosVentaItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1TiposConceptoItemCantidad() As Integer
        Get
            Return if1TiposConceptoItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1ErrorItemCantidad() As Integer
        Get
            ' Number of errors in the last F1 response, available for looping over error entries.
            Return if1ErrorItemCantidad
        End Get
    End Property

    Public ReadOnly Property f1EventItemCantidad() As Integer
        Get
            ' Number of events in the last F1 response.
            Return if1EventItemCantidad
        End Get
    End Property


    Public ReadOnly Property fxErrorItemCantidad() As Integer
        Get
            ' Number of errors in the last fx response.
            Return ifxErrorItemCantidad
        End Get

    End Property

    Public ReadOnly Property ocErrorItemCantidad() As Integer
        Get
            Return iocErrorItemCantidad
        End Get

    End Property

    Public ReadOnly Property fxObervacionItemCantidad() As Integer
        Get
            ' Number of observations in the last fx response.
            Return ifxObervacionItemCantidad
        End Get

    End Property

    Public ReadOnly Property fxEventItemCantidad() As Integer
        Get
            Return ifxEventItemCantidad
        End Get

    End Property

    Public ReadOnly Property sTipo_CbteItemCantidad() As Integer
        Get
            Return isTipo_CbteItemCantidad
        End Get
    End Property

    Public ReadOnly Property bProductoItemCantidad() As Integer
        Get
            Return ibProductoItemCantidad
        End Get
    End Property

    Public ReadOnly Property bTipoIvaItemCantidad() As Integer
        Get
            Return ibTipoIvaItemCantidad
        End Get
    End Property

    Public ReadOnly Property sTipoIvaItemCantidad() As Integer
        Get
            Return isTipoIvaItemCantidad
        End Get
    End Property

    Public ReadOnly Property bUMedItemCantidad() As Integer
        Get
            Return ibUMedItemCantidad
        End Get
    End Property

    Public ReadOnly Property xUMedItemCantidad() As Integer
        Get
            Return ixUMedItemCantidad
        End Get
    End Property

    Public ReadOnly Property bTipoDocItemCantidad() As Integer
        Get
            Return ibTipoDocItemCantidad
        End Get
    End Property

    Public ReadOnly Property sTipoDocItemCantidad() As Integer
        Get
            Return isTipoDocItemCantidad
        End Get
    End Property

    Public ReadOnly Property bZonaItemCantidad() As Integer
        Get
            ' Number of zones in the last b list.
            Return ibZonaItemCantidad
        End Get
    End Property

#End Region


    '<summary>
    'Varialbles de Resultado del Arrays de codigo de eventos retornado por el WS
    '</summary>

    Public ReadOnly Property bEventCode() As Integer
        Get
            ' Event code from the b response, exposed read-only.
            Return iBEventCode
        End Get
    End Property

    Public ReadOnly Property xEventCode() As Integer
        Get
            ' Event code from the x response.
            Return ixEventCode
        End Get
    End Property


    Public ReadOnly Property sEventCode() As Integer
        Get
            ' Event code from the s response.
            Return isEventCode
        End Get
    End Property

    Public ReadOnly Property bRespuestasCUIT() As String
        Get
            ' CUIT as echoed in the b response, which can differ from the configured cuit.
            Return strbRespuestaCUIT
        End Get
    End Property

    Public ReadOnly Property bRespuestaFch_venc_cae() As String
        Get
            ' CAE expiry date text from the b response, unparsed.
            Return strbRespuestafch_venc_cae
        End Get
    End Property

    Public ReadOnly Property sRespuestaFch_venc_cae() As String
        Get
            Return strsRespuestafch_venc_cae
        End Get
    End Property

    Public ReadOnly Property bEventMsg() As String
        Get
            ' Event message that goes with bEventCode.
            Return strBEventMsg
        End Get
    End Property


    Public ReadOnly Property xEventMsg() As String
        Get
            Return strxEventMsg
        End Get
    End Property

    Public ReadOnly Property sEventMsg() As String
        Get
            Return strsEventMsg
        End Get
    End Property


    ' resultados de la generacion de la factura
#Region "resultados variables CF"

    Public ReadOnly Property bRespuestaId() As String
        Get
            ' The stored numeric id is returned as its string form.
            Return ibRespuestaId.ToString
        End Get
    End Property


    Public ReadOnly Property bRespuestaCbte_numero() As Integer
        Get
            ' bqrTexto uses this number as nroCmp, so it must be filled before the b QR is built.
            Return ibRespuestaCbte_numero
        End Get
    End Property

    Public ReadOnly Property bRespuestaCAE() As String
        Get
            ' When empty, bqrTexto falls back to "0" for codAut.
            Return strbRespuestaCAE
        End Get
    End Property


    Public ReadOnly Property bRespuestaFch_cbte() As String
        Get
            Return strbRespuestaFch_cbte
        End Get
    End Property


    Public ReadOnly Property bRespuestaResultado() As String
        Get
            ' Result text of the b request, as returned by the service.
            Return strbRespuestaResultado
        End Get
    End Property

    Public ReadOnly Property bRespuestaReproceso() As String
        Get
            Return strbRespuestaReProceso
        End Get
    End Property


    Public ReadOnly Property bRespuestaOBS() As String
        Get
            Return strbRespuestaObs
        End Get
    End Property

    Public ReadOnly Property sRespuestaId() As String
        Get
            ' The s id is returned as a string, the same way as bRespuestaId.
            Return isRespuestaId.ToString
        End Get
    End Property

    Public ReadOnly Property sRespuestaCbte_numero() As Integer
        Get
            Return isRespuestaCbte_numero
        End Get
    End Property

    Public ReadOnly Property sRespuestaCAE() As String
        Get
            ' CAE from the s response, exposed read-only.
            Return strsRespuestaCAE
        End Get
    End Property

    Public ReadOnly Property sRespuestaFch_cbte() As String
        Get
            Return strsRespuestaFch_cbte
        End Get
    End Property


    Public ReadOnly Property sRespuestaResultado() As String
        Get
            Return strsRespuestaResultado
        End Get
    End Property

    Public ReadOnly Property sRespuestaReproceso() As String
        Get
            Return strsRespuestaReProceso
        End Get
    End Property

    Public ReadOnly Property sRespuestaOBS() As String
        Get
            Return strsRespuestaObs
        End Get
    End Property

#End Region

#Region "resultados variables fx"
    Public ReadOnly Property sRespuestasCUIT() As String
        Get
            Return strsRespuestaCUIT
        End Get
    End Property


    Public ReadOnly Property xRespuestaId() As Long
        Get
            ' Kept as Long. xRespuestaIdS gives the same value as text.
            Return ixRespuestaId
        End Get
    End Property

    Public ReadOnly Property xRespuestaIdS() As String
        Get
            Return ixRespuestaId.ToString
        End Get
    End Property

    Public ReadOnly Property xRespuestaCUIT() As String
        Get
            Return strxRespuestaCuit
        End Get
    End Property

    Public ReadOnly Property xRespuestaCAE() As String
        Get
            Return strxRespuestaCAE
        End Get
    End Property

    Public ReadOnly Property xRespuestaFch_vence_cae() As String
        Get
            ' xRespuestaFch_venc_cae returns the same field, so the two names always agree.
            Return strxRespuestaFch_vence_cae
        End Get
    End Property


    Public ReadOnly Property xRespuestaFch_venc_cae() As String
        Get
            ' Second name for strxRespuestaFch_vence_cae, with the same value as
            ' xRespuestaFch_vence_cae.
            Return strxRespuestaFch_vence_cae
        End Get
    End Property

    Public ReadOnly Property xRespuestaFch_cbte() As String
        Get
            Return strxRespuestaFch_cbte
        End Get
    End Property

    Public ReadOnly Property xRespuestaFch_cbte_cae() As String
        Get
            ' Separate field from xRespuestaFch_cbte, so the two can differ.
            Return strxRespuestaFch_cbte_cae

        End Get
    End Property


    Public ReadOnly Property xRespuestaResultado() As String
        Get
            Return strxRespuestaResultado
        End Get
    End Property

    Public ReadOnly Property xRespuestaReproceso() As String
        Get
            Return strxRespuestaReproceso
        End Get
    End Property

    Public ReadOnly Property xRespuestaMotivos_obs() As String
        Get
            Return strxRespuestaMotivos_obs
        End Get
    End Property

    Public ReadOnly Property xRespuestatipo_cbte() As Integer
        Get
            ' Voucher type echoed by the x response.
            Return ixRespuestaTipo_cbte

        End Get
    End Property

    Public ReadOnly Property xRespuestapunto_vta() As Integer
        Get
            Return ixRespuestaPunto_vta
        End Get

    End Property


    Public ReadOnly Property xRespuestacbte_numero() As Long
        Get
            ' Long voucher number; xRespuestacbte_numeroS below gives its text form.
            Return ixRespuestaCbte_numero
        End Get

    End Property
    Public ReadOnly Property xRespuestacbte_numeroS() As String
        Get
            ' String form of the same field, with no padding or formatting.
            Return ixRespuestaCbte_numero.ToString
        End Get

    End Property

#End Region

    Public ReadOnly Property XMLRequest() As String
        Get
            ' Last request XML held by the class, returned without copying.
            Return strUltimoPedidoXML

        End Get

    End Property

    Public ReadOnly Property XMLRequestFirmado() As String
        Get
            ' Signed form of the last request, kept apart from XMLRequest.
            Return strUltimoPedidoFirmadoXML

        End Get

    End Property

    Public ReadOnly Property XMLResponse() As String
        Get
            ' Last raw response XML.
            Return strUltimaRespuestaXML

        End Get

    End Property

    ' Informa el estado de vigencia del ticket.
    Public ReadOnly Property TicketEsValido() As Boolean
        Get
            ' Both conditions must hold: the valid flag is set and the expiry lies strictly after
            ' the local Date.Now. An expiry equal to now counts as expired, and with the flag
            ' unset the expiry is never looked at.
            If Me.TicketValido Then
                If Me.TicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property


    Public ReadOnly Property bTicketEsValido() As Boolean
        Get

            ' Same rule as TicketEsValido for the b ticket: its flag must be set and its expiry
            ' must be later than now.
            If Me.BTicketValido Then
                If Me.bTicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

    Public ReadOnly Property fecTicketEsValido() As Boolean
        Get

            ' Same two-step check using the fec ticket's flag and expiry.
            If Me.fecTicketValido Then
                If Me.fecTicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property


    Public ReadOnly Property xTicketEsValido() As Boolean
        Get

            ' Same check for the x ticket. Each service keeps its own flag and expiry, so one
            ' valid ticket says nothing about another.
            If Me.xTicketValido Then
                If Me.xTicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

    Public ReadOnly Property f1TicketEsValido() As Boolean
        Get

            ' Same check for the f1 ticket's flag and expiry.
            If Me.f1TicketValido Then
                If Me.f1TicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

    Public ReadOnly Property sriTicketEsValido() As Boolean
        Get

            ' Same check for the sri ticket.
            If Me.sriTicketValido Then
                If Me.sriTicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

    Public ReadOnly Property cpeTicketEsValido() As Boolean
        Get

            ' Same check for the cpe ticket.
            If Me.cpeTicketValido Then
                If Me.cpeTicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

    Public ReadOnly Property p1TicketEsValido() As Boolean
        Get

            ' Same check for the p1 ticket.
            If Me.p1TicketValido Then
                If Me.p1TicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

    Public ReadOnly Property rpTicketEsValido() As Boolean
        Get

            ' Same check for the rp ticket, comparing against local time like the others.
            If Me.rpTicketValido Then
                If Me.rpTicketHoraVencimiento > Date.Now Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Get

    End Property

#End Region
End Class
