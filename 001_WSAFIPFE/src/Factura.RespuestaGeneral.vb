' Exposes the public surface of Factura: validity checks for each service's access ticket, licence
' permission tests against the LicenciaValor bit field, timeout and TLS settings, read-only views
' of response and error fields, and indexed accessors into item arrays. Ticket checks combine a
' stored flag with an expiry time compared against the local clock. Item lists follow a
' set-count-then-index protocol: setting an ...ItemCantidad property reallocates its array, and
' every ...IndiceItem property reads and writes the single shared cursor iIndiceItem, which the
' an... and cc... row accessors use. The licence year checks fill the usage year and month from
' the clock on first read and can fall back to a per-cuit text file beside the licence file.
Imports System.IO
Imports System.Net

Partial Public Class Factura


#Region "Public-RespuestaGeneral"

    ''' <summary>
    ''' A ticket counts as usable only when its flag is set and its expiry is still ahead of Now,
    ''' the local clock. The test is strictly greater, so a ticket expiring at this very instant
    ''' already counts as expired. If the flag is cleared, the expiry value is not consulted.
    ''' </summary>
    Public ReadOnly Property ccTicketEsValido() As Boolean
        Get
            If Me.ccTicketValido Then
                If Me.ccTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same flag-and-expiry rule as ccTicketEsValido, applied to the fx ticket fields.
    ''' </summary>
    Public ReadOnly Property fxTicketEsValido() As Boolean
        Get
            If Me.fxTicketValido Then
                If Me.fxTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same flag-and-expiry rule, applied to the m ticket fields.
    ''' </summary>
    Public ReadOnly Property mTicketEsValido() As Boolean
        Get
            If Me.mTicketValido Then
                If Me.mTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Read-only view of gstrErrorMensaje, which other code in the class sets.
    ''' </summary>
    Public ReadOnly Property gErrorMensaje() As String
        Get
            Return gstrErrorMensaje
        End Get
    End Property

    Public ReadOnly Property gErrorCodigo() As String
        Get
            Return gstrErrorCodigo
        End Get
    End Property


    ''' <summary>
    ''' Returns gstrErrorMensaje, the same field as gErrorMensaje, so the g and g1 message accessors
    ''' always return the same text.
    ''' </summary>
    Public ReadOnly Property g1ErrorMensaje() As String
        Get
            Return gstrErrorMensaje
        End Get
    End Property

    ''' <summary>
    ''' Returns gstrErrorCodigo, the same field as gErrorCodigo.
    ''' </summary>
    Public ReadOnly Property g1ErrorCodigo() As String
        Get
            Return gstrErrorCodigo
        End Get
    End Property


    ''' <summary>
    ''' Same flag-and-expiry rule, applied to the g ticket fields.
    ''' </summary>
    Public ReadOnly Property gTicketEsValido() As Boolean
        Get
            If Me.gTicketValido Then
                If Me.gTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Reads gTicketValido and gTicketHoraVencimiento, not separate g1 fields, so its result always
    ''' equals gTicketEsValido.
    ''' </summary>
    Public ReadOnly Property g1TicketEsValido() As Boolean
        Get
            If Me.gTicketValido Then
                If Me.gTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same flag-and-expiry rule for the lpg ticket; lspTicketEsValido and tTicketEsValido below
    ''' repeat it for their own fields.
    ''' </summary>
    Public ReadOnly Property lpgTicketEsValido() As Boolean
        Get
            If Me.lpgTicketValido Then
                If Me.lpgTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    Public ReadOnly Property lspTicketEsValido() As Boolean
        Get
            If Me.lspTicketValido Then
                If Me.lspTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    Public ReadOnly Property tTicketEsValido() As Boolean
        Get
            If Me.tTicketValido Then
                If Me.tTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Each branch of the Select applies the same test to the same rc fields, so ircVersion does
    ''' not change the result here; the version choice only affects rcLicenciaValida.
    ''' </summary>
    Public ReadOnly Property rcTicketEsValido() As Boolean
        Get
            Select Case Me.ircVersion
                Case 1
                    If Me.rcTicketValido Then
                        If Me.rcTicketHoraVencimiento > Now Then
                            Return True
                        End If
                    End If

                    Return False

                Case 2
                    If Me.rcTicketValido Then
                        If Me.rcTicketHoraVencimiento > Now Then
                            Return True
                        End If
                    End If

                    Return False

                Case Else
                    If Me.rcTicketValido Then
                        If Me.rcTicketHoraVencimiento > Now Then
                            Return True
                        End If
                    End If

                    Return False

            End Select


        End Get
    End Property

    ''' <summary>
    ''' Same flag-and-expiry rule for the lum ticket; ocTicketEsValido below does the same for the
    ''' oc fields.
    ''' </summary>
    Public ReadOnly Property lumTicketEsValido() As Boolean
        Get
            If Me.lumTicketValido Then
                If Me.lumTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    Public ReadOnly Property ocTicketEsValido() As Boolean
        Get
            If Me.ocTicketValido Then
                If Me.ocTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same rule, but it reads bsTicketValido and tsTicketHoraVencimiento, whose names do not
    ''' follow the sTicket... pattern of the other properties.
    ''' </summary>
    Public ReadOnly Property sTicketEsValido() As Boolean
        Get
            If bsTicketValido = True Then
                If tsTicketHoraVencimiento > Now Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    ''' <summary>
    ''' Shares iTimeOut with TimeOutS, so setting either one changes what both return.
    ''' </summary>
    Public Property TimeOut() As Integer
        Get
            Return iTimeOut
        End Get
        Set(ByVal Value As Integer)
            iTimeOut = Value
        End Set
    End Property


    ''' <summary>
    ''' Stores the code and, for codes 0, 1, 11, 12 and 13, sets
    ''' ServicePointManager.SecurityProtocol. That setting is process-wide, not per instance, so it
    ''' affects every other Factura and any other HTTPS calls in the same process.
    ''' </summary>
    Public Property tls() As Integer
        Get
            Return iTLS
        End Get
        Set(ByVal Value As Integer)

            ' iTLS is stored before the Select, so the getter returns the requested code even when
            ' it matches no case. Any other code leaves the protocol setting untouched, so tls and
            ' tlsactual can then disagree.
            iTLS = Value

            Select Case iTLS
                Case 0

                        ' SystemDefault leaves the protocol choice to the operating system.
                        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault

                Case 1

                        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls

                Case 11

                        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls11

                Case 12

                        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

                Case 13

                        ' Case 13 casts a raw integer to SecurityProtocolType instead of naming an
                        ' enum member, so this line compiles whichever members the referenced
                        ' framework defines.
                        System.Net.ServicePointManager.SecurityProtocol = CType(12288, SecurityProtocolType)

            End Select
        End Set
    End Property

    ''' <summary>
    ''' Reports the live process-wide setting rather than iTLS. Flag combinations come back as
    ''' comma-separated member names.
    ''' </summary>
    Public ReadOnly Property tlsactual() As String
        Get
            Return System.Net.ServicePointManager.SecurityProtocol.ToString
        End Get
    End Property


    ''' <summary>
    ''' Text form of iTimeOut for callers that pass strings.
    ''' </summary>
    Public Property TimeOutS() As String
        Get
            Return iTimeOut.ToString
        End Get
        Set(ByVal Value As String)
            ' Blank or whitespace-only input is stored as 0. Otherwise CInt parses the text: "30"
            ' gives 30, "2.5" rounds to 2 by banker's rounding, and non-numeric text throws
            ' InvalidCastException. A Nothing value throws at Trim.
            If Value.Trim = "" Then
                Value = "0"
            End If
            iTimeOut = CInt(Value)
        End Set
    End Property

    ''' <summary>
    ''' VB evaluates the = comparison before And, so this reads ((mask And LicenciaValor) = mask)
    ''' And LicenciaDatosValida: every bit of the mask must be set and the licence data must be
    ''' valid. Example: LicenciaValor = 6 gives 2 And 6 = 2, so the result follows
    ''' LicenciaDatosValida; LicenciaValor = 5 gives 0, so the result is False.
    ''' </summary>
    Public ReadOnly Property LicenciaValida() As Boolean
        Get
            Return ((2 And LicenciaValor) = 2 And LicenciaDatosValida)
        End Get
    End Property
    ''' <summary>
    ''' Assigning to the property name inside the getter sets the value it returns. The Permiso2020
    ''' bit test is tried first. If it fails, LicenciaCodigo in lower case is looked up in
    ''' Listas2020 and then in Listas2020respaldo, and a match in either list makes the result True.
    ''' </summary>
    Public ReadOnly Property LicenciaValida2020() As Boolean
        Get
            LicenciaValida2020 = ((Permiso2020 And LicenciaValor) = Permiso2020 And LicenciaDatosValida)
            If Not LicenciaValida2020 Then
                ' ToLower is called on LicenciaCodigo, so it must not be Nothing once the bit test
                ' fails. Array.IndexOf uses exact equality and returns -1 when nothing matches, so
                ' list entries must already be lower case to match.
                Dim indice As Integer = Array.IndexOf(Listas2020, Me.LicenciaCodigo.ToLower)
                If indice = -1 Then
                    ' Reached only when the first list has no match; the backup list is searched
                    ' the same way.
                    indice = Array.IndexOf(Listas2020respaldo, Me.LicenciaCodigo.ToLower)
                    If Not indice = -1 Then
                        LicenciaValida2020 = True
                    End If
                Else
                    LicenciaValida2020 = True
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reading this property changes state. A zero ianousado or imesusado is replaced by the
    ''' current year or month and kept, so later reads reuse those stored values instead of the
    ''' clock. The result is True when LicenciaValida2020 passes or when the usage year is below the
    ''' year threshold. Otherwise the month test and then the per-cuit file decide.
    ''' </summary>
    Public ReadOnly Property LicenciaValida2020final() As Boolean
        Get
            If ianousado = 0 Then
                ianousado = Now.Year
            End If
            If imesusado = 0 Then
                imesusado = Now.Month
            End If

            LicenciaValida2020final = LicenciaValida2020

            If LicenciaValida2020final = True Then
                'nada 
            Else
                If ianousado < 2023 Then
                    LicenciaValida2020final = True
                Else
                    ' This month test runs for every year at or past the threshold, not for a
                    ' single year. For example, imesusado = 3 passes in any such year, while
                    ' imesusado = 7 falls through to the file check.
                    If imesusado < 5 Then
                        LicenciaValida2020final = True
                    End If
                End If
            End If
            If LicenciaValida2020final = True Then
            Else
                Dim ruta As String
                Dim thisFileNme As String
                ' The file looked for is the trimmed cuit plus .txt; cuit must not be Nothing when
                ' this branch runs.
                thisFileNme = Me.cuit.Trim & ".txt"


                ' When the licence file itself is missing, no directory is known, so the file
                ' check is skipped and the result stays False.
                If File.Exists(RutaArchivoLicencia) = True Then
                    ruta = My.Computer.FileSystem.GetFileInfo(RutaArchivoLicencia).DirectoryName
                    ' DirectoryName already ends in a separator for a drive root such as C:\. A
                    ' backslash is therefore appended only when neither separator is present,
                    ' which avoids a doubled separator.
                    If Right(ruta, 1) = "/" Or Right(ruta, 1) = "\" Then
                    Else
                        ruta = ruta & "\"
                    End If
                    ' The per-cuit file only has to exist; its contents are not read.
                    LicenciaValida2020final = File.Exists(ruta & thisFileNme)
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Builds a text explanation along the same steps as LicenciaValida2020final: the bit-or-list
    ''' test, then a provisional window by year and month, then the per-cuit file. Its year and
    ''' month limits are separate literals from those in LicenciaValida2020final, so changing one
    ''' leaves the other as it is. Like that property, it replaces a zero ianousado or imesusado
    ''' with the clock value and keeps it.
    ''' </summary>
    Public ReadOnly Property LicenciaValida2020finalmsg() As String
        Get
            Dim msg As String = "Licencia 2020 no válida"
            Dim busco As String = Me.cuit.Trim & ".txt"
            Dim ruta As String = ""
            If ianousado = 0 Then
                ianousado = Now.Year
            End If
            If imesusado = 0 Then
                imesusado = Now.Month
            End If
            Dim valiada As Boolean = LicenciaValida2020
            If valiada Then
                msg = "Licencia 2020 válida"
            Else
                If ianousado < 2022 Then
                    valiada = True
                    msg = "Licencia 2020 provisoria hasta 06/2022"
                Else
                    ' Here the month limit applies only within the threshold year. A later year
                    ' with imesusado = 3 is not provisional and goes on to the file check.
                    If imesusado < 6 And ianousado = 2022 Then
                        valiada = True
                        msg = "Licencia 2020 provisoria hasta 06/2022"
                    End If
                End If
            End If
            If Not valiada Then
                ' The file step runs only when neither the licence test nor the provisional window
                ' passed. It uses the same directory and separator handling as
                ' LicenciaValida2020final.
                If File.Exists(RutaArchivoLicencia) Then
                    ruta = My.Computer.FileSystem.GetFileInfo(RutaArchivoLicencia).DirectoryName
                    If Right(ruta, 1) = "/" Or Right(ruta, 1) = "\" Then
                    Else
                        ruta = ruta & "\"
                    End If
                    valiada = File.Exists(ruta & busco)
                    If valiada Then
                        ' A found file replaces the message with one that includes the full path
                        ' that was checked.
                        msg = "Licencia 2020 provisoria hasta 06/2022 con archivo temporal en: " & ruta & busco
                    End If
                End If
            End If
            ' With no valid licence, no provisional window and no file, the initial not-valid
            ' message is returned unchanged.
            Return msg
        End Get
    End Property

    ''' <summary>
    ''' Same mask-and-data test as LicenciaValida, using the PermisoANMAT mask. The following
    ''' properties repeat it with their own named masks.
    ''' </summary>
    Public ReadOnly Property anLicenciaValida() As Boolean
        Get
            Return ((PermisoANMAT And LicenciaValor) = PermisoANMAT And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' The CAE and CAEA variants test separate masks, so a licence can grant one without the other.
    ''' </summary>
    Public ReadOnly Property f1LicenciaValidaCae() As Boolean
        Get
            Return ((PermisoWSFEv1cae And LicenciaValor) = PermisoWSFEv1cae And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property f1LicenciaValidaCaea() As Boolean
        Get
            Return ((PermisoWSFEv1caea And LicenciaValor) = PermisoWSFEv1caea And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property fxLicenciaValidaCAE() As Boolean
        Get
            Return ((PermisoWSMTXCAcae And LicenciaValor) = PermisoWSMTXCAcae And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property fxLicenciaValidaCAEA() As Boolean
        Get
            Return ((PermisoWSMTXCAcaea And LicenciaValor) = PermisoWSMTXCAcaea And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Uses a literal mask instead of a named Permiso constant; the check itself is the same.
    ''' </summary>
    Public ReadOnly Property BLicenciaValida() As Boolean
        Get
            Return ((4 And LicenciaValor) = 4 And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property xLicenciaValida() As Boolean
        Get
            Return ((PermisoWSFEX And LicenciaValor) = PermisoWSFEX And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property dLicenciaValida() As Boolean
        Get
            Return ((PermisoDigDepFiel And LicenciaValor) = PermisoDigDepFiel And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Uses literal mask 64, the same as rtLicenciaValida, so the two always return the same value.
    ''' </summary>
    Public ReadOnly Property gLicenciaValida() As Boolean
        Get
            Return ((64 And LicenciaValor) = 64 And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Tests PermisoWSCTGv1, a different mask from gLicenciaValida, so the g and g1 licence checks
    ''' can differ even though their ticket checks cannot.
    ''' </summary>
    Public ReadOnly Property g1LicenciaValida() As Boolean
        Get
            Return ((PermisoWSCTGv1 And LicenciaValor) = PermisoWSCTGv1 And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property rtLicenciaValida() As Boolean
        Get
            Return ((64 And LicenciaValor) = 64 And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Chooses the mask from ircVersion: 1 tests PermisoRH, 2 tests PermisoRA, and any other value,
    ''' including 0, tests PermisoRC.
    ''' </summary>
    Public ReadOnly Property rcLicenciaValida() As Boolean
        Get
            Select Case Me.ircVersion
                Case 1
                    Return ((PermisoRH And LicenciaValor) = PermisoRH And LicenciaDatosValida)
                Case 2
                    Return ((PermisoRA And LicenciaValor) = PermisoRA And LicenciaDatosValida)
                Case Else
                    Return ((PermisoRC And LicenciaValor) = PermisoRC And LicenciaDatosValida)

            End Select

        End Get
    End Property

    Public ReadOnly Property fecLicenciaValida() As Boolean
        Get
            Return ((PermisoFEC And LicenciaValor) = PermisoFEC And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Tests PermisoFEC2, separately from fecLicenciaValida; both must be checked when both
    ''' permissions are needed.
    ''' </summary>
    Public ReadOnly Property fecLicenciaValida2() As Boolean
        Get
            Return ((PermisoFEC2 And LicenciaValor) = PermisoFEC2 And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property lpgLicenciaValida() As Boolean
        Get
            Return ((PermisoWSLPG And LicenciaValor) = PermisoWSLPG And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property lspLicenciaValida() As Boolean
        Get
            Return ((PermisoWSLSP And LicenciaValor) = PermisoWSLSP And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property tLicenciaValida() As Boolean
        Get
            Return ((PermisoT And LicenciaValor) = PermisoT And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property p1LicenciaValida() As Boolean
        Get
            Return ((PermisoPadron And LicenciaValor) = PermisoPadron And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property lumLicenciaValida() As Boolean
        Get
            Return ((PermisoWSLUM And LicenciaValor) = PermisoWSLUM And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property cgLicenciaValida() As Boolean
        Get
            Return ((PermisoWSLPGcg And LicenciaValor) = PermisoWSLPGcg And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property lsgLicenciaValida() As Boolean
        Get
            Return ((PermisoWSLPGlsg And LicenciaValor) = PermisoWSLPGlsg And LicenciaDatosValida)
        End Get
    End Property
    Public ReadOnly Property ocLicenciaValida() As Boolean
        Get
            Return ((PermisoWSCOC And LicenciaValor) = PermisoWSCOC And LicenciaDatosValida)
        End Get
    End Property

    Public ReadOnly Property OLicenciaValida() As Boolean
        Get
            Return ((PermisoWSONCCA And LicenciaValor) = PermisoWSONCCA And LicenciaDatosValida)
        End Get
    End Property


    ''' <summary>
    ''' Literal mask 8 with the usual data-validity requirement.
    ''' </summary>
    Public ReadOnly Property sLicenciaValida() As Boolean
        Get
            Return ((8 And LicenciaValor) = 8 And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Tests only the PermisoWSFELote bits. LicenciaDatosValida is not part of this result, so it
    ''' can be True while the licence data are invalid.
    ''' </summary>
    Public ReadOnly Property LicenciaLote() As Boolean
        Get
            Return ((PermisoWSFELote And LicenciaValor) = PermisoWSFELote)
        End Get
    End Property


    ''' <summary>
    ''' Same expression as LicenciaLote, so the two always agree; it does not test a bit of its own.
    ''' </summary>
    Public ReadOnly Property ccLicenciaValida() As Boolean
        Get
            Return ((PermisoWSFELote And LicenciaValor) = PermisoWSFELote)
        End Get
    End Property

    Public ReadOnly Property sriLicenciaValida() As Boolean
        Get
            Return ((PermisoSRI And LicenciaValor) = PermisoSRI And LicenciaDatosValida)
        End Get
    End Property


    ''' <summary>
    ''' Same mask-and-data test with a literal mask.
    ''' </summary>
    Public ReadOnly Property cpeLicenciaValida() As Boolean
        Get
            Return ((1073741824 And LicenciaValor) = 1073741824 And LicenciaDatosValida)
        End Get
    End Property

    ''' <summary>
    ''' Returns True unconditionally, whatever LicenciaValor and LicenciaDatosValida hold.
    ''' </summary>
    Public ReadOnly Property cpeLicenciaValida2() As Boolean
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Read-only views of status text and codes that other code in the class sets. The ...ST and
    ''' ...St variants below return the same integers as text.
    ''' </summary>
    Public ReadOnly Property Permsg() As String
        Get
            Return strPermsg
        End Get
    End Property

    Public ReadOnly Property berrmsg() As String
        Get
            Return strberrmsg
        End Get
    End Property

    Public ReadOnly Property xerrmsg() As String
        Get
            Return strxerrmsg
        End Get
    End Property


    Public ReadOnly Property serrmsg() As String
        Get
            Return strserrmsg
        End Get
    End Property


    Public ReadOnly Property PerCode() As Integer
        Get
            Return iPerCode
        End Get
    End Property

    Public ReadOnly Property PerCodeSt() As String
        Get
            Return iPerCode.ToString
        End Get
    End Property

    Public ReadOnly Property berrcode() As Integer
        Get
            Return iberrcode
        End Get
    End Property

    Public ReadOnly Property xerrcode() As Integer
        Get
            Return ixerrcode
        End Get
    End Property

    Public ReadOnly Property berrcodeST() As String
        Get
            Return iberrcode.ToString
        End Get
    End Property

    Public ReadOnly Property xerrcodeST() As String
        Get
            Return ixerrcode.ToString
        End Get
    End Property

    Public ReadOnly Property serrcode() As Integer
        Get
            Return iserrcode
        End Get
    End Property


    Public ReadOnly Property serrcodeST() As String
        Get
            Return iserrcode.ToString
        End Get
    End Property

    ''' <summary>
    ''' Every FERespuestaDetalle... accessor reads element indice of aFERespuestaDetalle. That field
    ''' is separate from the shared iIndiceItem cursor, so moving IndiceItem does not change which
    ''' detail row is read. An indice outside the array bounds throws IndexOutOfRangeException.
    ''' </summary>
    Public ReadOnly Property FERespuestaDetalleFecha_venc_pago() As String
        Get
            Return aFERespuestaDetalle(indice).fecha_venc_pago
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleFecha_serv_hasta() As String
        Get
            Return aFERespuestaDetalle(indice).fecha_serv_hasta
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleFecha_serv_desde() As String
        Get
            Return aFERespuestaDetalle(indice).fecha_serv_desde
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleMotivo() As String
        Get
            Return aFERespuestaDetalle(indice).motivo
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleFecha_vto() As String
        Get
            Return aFERespuestaDetalle(indice).fecha_vto
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleCae() As String
        Get
            Return aFERespuestaDetalle(indice).cae
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleResultado() As String
        Get
            Return aFERespuestaDetalle(indice).resultado
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleFecha_cbte() As String
        Get
            Return aFERespuestaDetalle(indice).fecha_cbte
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleImp_op_ex() As Double
        Get
            Return aFERespuestaDetalle(indice).imp_op_ex
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleImpt_liq_rni() As Double
        Get
            Return aFERespuestaDetalle(indice).impto_liq_rni
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleImpto_liq() As Double
        Get
            Return aFERespuestaDetalle(indice).impto_liq
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleImp_neto() As Double
        Get
            Return aFERespuestaDetalle(indice).imp_neto
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleImp_tot_conc() As Double
        Get
            Return aFERespuestaDetalle(indice).imp_tot_conc
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleImp_total() As Double
        Get
            Return aFERespuestaDetalle(indice).imp_total
        End Get
    End Property

    ''' <summary>
    ''' Converts the stored value to Integer with CType. The S variant returns the value's own text
    ''' without that conversion.
    ''' </summary>
    Public ReadOnly Property FERespuestaDetalleCbt_hasta() As Integer
        Get
            Return CType(aFERespuestaDetalle(indice).cbt_hasta, Integer)
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleCbt_hastaS() As String
        Get
            Return aFERespuestaDetalle(indice).cbt_hasta.ToString
        End Get
    End Property

    ''' <summary>
    ''' Same pairing for cbt_desde: the Integer conversion here, text in the S variant.
    ''' </summary>
    Public ReadOnly Property FERespuestaDetalleCbt_desde() As Integer
        Get
            Return CType(aFERespuestaDetalle(indice).cbt_desde, Integer)
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleCbt_desdeS() As String
        Get
            Return aFERespuestaDetalle(indice).cbt_desde.ToString
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetallePunto_vta() As Integer
        Get
            Return aFERespuestaDetalle(indice).punto_vta
        End Get
    End Property

    Public ReadOnly Property FERespuestaDetalleTipo_cbte() As TipoComprobante
        Get
            Return aFERespuestaDetalle(indice).tipo_cbte
        End Get
    End Property


    ''' <summary>
    ''' Returns the first error's code, or an empty string when anItemErrorCantidad is zero or less,
    ''' so it is safe to read without first checking the count.
    ''' </summary>
    Public ReadOnly Property anErrorC1() As String
        Get
            If Me.anItemErrorCantidad > 0 Then
                Return Me.aanErrores(0).cerror
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Same guard as anErrorC1, for the first error's description.
    ''' </summary>
    Public ReadOnly Property anErrorD1() As String
        Get
            If Me.anItemErrorCantidad > 0 Then
                Return Me.aanErrores(0).derror
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' No guard here: aanErrores is indexed by the shared cursor, so iIndiceItem must be between 0
    ''' and anItemErrorCantidad - 1.
    ''' </summary>
    Public ReadOnly Property anErrorC() As String
        Get
            Return Me.aanErrores(iIndiceItem).cerror
        End Get
    End Property

    Public ReadOnly Property anErrorD() As String
        Get
            Return Me.aanErrores(iIndiceItem).derror
        End Get
    End Property


    ''' <summary>
    ''' Each an... field property reads or writes the aanDatos element at anIndiceItem, which is the
    ''' shared iIndiceItem. Callers set anItemCantidad first, then for each row set anIndiceItem and
    ''' assign the fields. Example: anItemCantidad = 2 allocates rows 0 and 1, and anIndiceItem = 2
    ''' would make these accessors throw IndexOutOfRangeException.
    ''' </summary>
    Public Property anApellido() As String
        Get
            Return Me.aanDatos(anIndiceItem).apellido
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).apellido = Value
        End Set
    End Property

    Public Property ancuitdestino() As String
        Get
            Return Me.aanDatos(anIndiceItem).cuitdestino
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).cuitdestino = Value
        End Set
    End Property

    Public Property ancuitorigen() As String
        Get
            Return Me.aanDatos(anIndiceItem).cuitorigen
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).cuitorigen = Value
        End Set
    End Property

    Public Property andepto() As String
        Get
            Return Me.aanDatos(anIndiceItem).depto
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).depto = Value
        End Set
    End Property

    Public Property andireccion() As String
        Get
            Return Me.aanDatos(anIndiceItem).direccion
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).direccion = Value
        End Set
    End Property

    Public Property anfevento() As String
        Get
            Return Me.aanDatos(anIndiceItem).fevento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).fevento = Value
        End Set
    End Property

    Public Property anfechanacimiento() As String
        Get
            Return Me.aanDatos(anIndiceItem).fechanacimiento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).fechanacimiento = Value
        End Set
    End Property

    Public Property anglndestino() As String
        Get
            Return Me.aanDatos(anIndiceItem).glndestino
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).glndestino = Value
        End Set
    End Property

    Public Property anglnorigen() As String
        Get
            Return Me.aanDatos(anIndiceItem).glnorigen
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).glnorigen = Value
        End Set
    End Property

    Public Property angtin() As String
        Get
            Return Me.aanDatos(anIndiceItem).gtin
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).gtin = Value
        End Set
    End Property

    Public Property anhevento() As String
        Get
            Return Me.aanDatos(anIndiceItem).hevento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).hevento = Value
        End Set
    End Property

    Public Property anidevento() As String
        Get
            Return Me.aanDatos(anIndiceItem).idevento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).idevento = Value
        End Set
    End Property

    Public Property anidobrasocial() As String
        Get
            Return Me.aanDatos(anIndiceItem).idobrasocial
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).idobrasocial = Value
        End Set
    End Property

    Public Property anlocalidad() As String
        Get
            Return Me.aanDatos(anIndiceItem).localidad
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).localidad = Value
        End Set
    End Property

    Public Property anLote() As String
        Get
            Return Me.aanDatos(anIndiceItem).lote
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).lote = Value
        End Set
    End Property

    Public Property anndocumento() As String
        Get
            Return Me.aanDatos(anIndiceItem).ndocumento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).ndocumento = Value
        End Set
    End Property

    Public Property annfactura() As String
        Get
            Return Me.aanDatos(anIndiceItem).nfactura
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).nfactura = Value
        End Set
    End Property

    Public Property annpostal() As String
        Get
            Return Me.aanDatos(anIndiceItem).npostal
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).npostal = Value
        End Set
    End Property

    Public Property annremito() As String
        Get
            Return Me.aanDatos(anIndiceItem).nremito
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).nremito = Value
        End Set
    End Property

    ''' <summary>
    ''' Not per row: it ignores the cursor and returns the single stored transaction result.
    ''' </summary>
    Public ReadOnly Property anResultadoCodigoTransaccion() As String
        Get
            Return Me.stranResultadoCodigoTransaccion
        End Get

    End Property

    Public Property annombres() As String
        Get
            Return Me.aanDatos(anIndiceItem).nombres
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).nombres = Value
        End Set
    End Property

    Public Property annroasociado() As String
        Get
            Return Me.aanDatos(anIndiceItem).nroasociado
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).nroasociado = Value
        End Set
    End Property

    Public Property annumero() As String
        Get
            Return Me.aanDatos(anIndiceItem).numero
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).numero = Value
        End Set
    End Property

    Public Property annumeroserial() As String
        Get
            Return Me.aanDatos(anIndiceItem).numeroserial
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).numeroserial = Value
        End Set
    End Property

    Public Property ansexo() As String
        Get
            Return Me.aanDatos(anIndiceItem).sexo
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).sexo = Value
        End Set
    End Property

    Public Property antelefono() As String
        Get
            Return Me.aanDatos(anIndiceItem).telefono
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).telefono = Value
        End Set
    End Property

    Public Property antipodocumento() As String
        Get
            Return Me.aanDatos(anIndiceItem).tipodocumento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).tipodocumento = Value
        End Set
    End Property

    Public Property anvencimiento() As String
        Get
            Return Me.aanDatos(anIndiceItem).vencimiento
        End Get
        Set(ByVal Value As String)
            Me.aanDatos(anIndiceItem).vencimiento = Value
        End Set
    End Property

    ''' <summary>
    ''' Every ...IndiceItem property in this class reads and writes this same iIndiceItem. Setting
    ''' ccIndiceItem therefore also moves anIndiceItem, lpgIndiceItem and the rest, so work that
    ''' switches between two lists must reset the cursor before each access. No range check is made
    ''' on set; bounds are enforced only when an array is indexed.
    ''' </summary>
    Public Property IndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property

    Public Property bIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property xIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property f1IndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property fxIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property ocIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property

    Public Property dIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property gIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property

    Public Property g1IndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property

    Public Property lpgIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value 
        End Set

    End Property

    Public Property lumIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property ccIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    ''' <summary>
    ''' The lpg liquidation properties pass straight through to fields of xlpgLiquidacion. Its
    ''' ...Itemcantidad values are plain numbers and, unlike the ...ItemCantidad properties further
    ''' down, reallocate no array.
    ''' </summary>
    Public Property lpgImputacion() As Integer
        Get
            Return xlpgLiquidacion.imputacion
        End Get
        Set(ByVal Value As Integer)
            xlpgLiquidacion.imputacion = Value
        End Set
    End Property

    Public Property lpgRetOPer() As Integer
        Get
            Return xlpgLiquidacion.RetOPer
        End Get
        Set(ByVal Value As Integer)
            xlpgLiquidacion.RetOPer = Value
        End Set
    End Property

    Public Property lpgdebitoItemcantidad() As Integer
        Get
            Return xlpgLiquidacion.debitoItemcantidad
        End Get
        Set(ByVal Value As Integer)
            xlpgLiquidacion.debitoItemcantidad = Value
        End Set
    End Property

    Public Property lpgcreditoItemcantidad() As Integer
        Get
            Return xlpgLiquidacion.creditoItemcantidad
        End Get
        Set(ByVal Value As Integer)
            xlpgLiquidacion.creditoItemcantidad = Value
        End Set
    End Property


    Public Property sIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    Public Property anIndiceItem() As Integer
        Get
            Return iIndiceItem
        End Get
        Set(ByVal Value As Integer)
            iIndiceItem = Value
        End Set

    End Property


    ''' <summary>
    ''' Reallocates aF1DetalleCbtesAsoc as a two-dimensional array. The first dimension has only
    ''' index 0, and the second runs from 0 up to the count itself, so a count n gives n + 1 slots;
    ''' for example, 2 gives columns 0, 1 and 2. ReDim without Preserve discards any earlier
    ''' entries.
    ''' </summary>
    Public Property bcteasociadoitemcantidad() As Integer
        Get
            Return ibcteasociadoitemcantidad
        End Get
        Set(ByVal Value As Integer)
            ibcteasociadoitemcantidad = Value
            ReDim aF1DetalleCbtesAsoc(0, ibcteasociadoitemcantidad)
        End Set

    End Property

    ''' <summary>
    ''' Set the count before filling items. ReDim without Preserve replaces abProductoItem with
    ''' Value elements (indices 0 to Value - 1) and discards earlier contents. A count of 0 gives
    ''' upper bound -1, which is a zero-length array.
    ''' </summary>
    Public Property bItemCantidad() As Integer
        Get
            Return iItemCantidad
        End Get
        Set(ByVal Value As Integer)
            iItemCantidad = Value
            ReDim abProductoItem(Value - 1)
        End Set

    End Property

    ''' <summary>
    ''' Same reallocation rule for aanDatos; setting the count again after filling rows clears every
    ''' row.
    ''' </summary>
    Public Property anItemCantidad() As Integer
        Get
            Return iaItemCantidad
        End Get
        Set(ByVal Value As Integer)
            iaItemCantidad = Value
            ReDim aanDatos(Value - 1)
        End Set

    End Property


    ''' <summary>
    ''' Reallocates aanErrores to match the count, which is what lets anErrorC1 and anErrorD1 rely
    ''' on the count as their guard.
    ''' </summary>
    Public Property anItemErrorCantidad() As Integer
        Get
            Return iaItemErrorCantidad
        End Get
        Set(ByVal Value As Integer)
            iaItemErrorCantidad = Value
            ReDim aanErrores(Value - 1)
        End Set

    End Property



    ''' <summary>
    ''' Same clearing reallocation for axItems; xActividadItemCantidad below does the same for
    ''' axActividdes.
    ''' </summary>
    Public Property xItemCantidad() As Integer
        Get
            Return ixItemCantidad
        End Get
        Set(ByVal Value As Integer)
            ixItemCantidad = Value
            ReDim axItems(Value - 1)
        End Set

    End Property
    Public Property xActividadItemCantidad() As Integer
        Get
            Return ixActividadCantidad
        End Get
        Set(ByVal Value As Integer)
            ixActividadCantidad = Value
            ReDim axActividdes(Value - 1)
        End Set

    End Property


    ''' <summary>
    ''' Same clearing reallocation for adFamilia; gEspecieItemCantidad below does the same for
    ''' agEspecie.
    ''' </summary>
    Public Property dFamiliaItemCantidad() As Integer
        Get
            Return idFamiliaItemCantidad
        End Get
        Set(ByVal Value As Integer)
            idFamiliaItemCantidad = Value
            ReDim adFamilia(Value - 1)
        End Set

    End Property
    Public Property gEspecieItemCantidad() As Integer
        Get
            Return igEspecieItemCantidad
        End Get
        Set(ByVal Value As Integer)
            igEspecieItemCantidad = Value
            ReDim agEspecie(Value - 1)
        End Set

    End Property

    ''' <summary>
    ''' Stores the count on xccPedido and reallocates xccPedido.Opcionales to that many elements,
    ''' clearing earlier entries. ccOpcionalId and ccOpcionalValor then address them through
    ''' ccIndiceItem.
    ''' </summary>
    Public Property ccOpcionalItemCantidad() As Integer
        Get
            Return xccPedido.opcionalItemCantidad
        End Get
        Set(ByVal Value As Integer)
            xccPedido.opcionalItemCantidad = Value
            ReDim xccPedido.Opcionales(Value - 1)
        End Set

    End Property

    ''' <summary>
    ''' Indexes Opcionales with the shared cursor, so ccOpcionalItemCantidad must be set first and
    ''' ccIndiceItem must lie within it.
    ''' </summary>
    Public Property ccOpcionalId() As Integer
        Get
            Return xccPedido.Opcionales(ccIndiceItem).id
        End Get
        Set(ByVal Value As Integer)
            xccPedido.Opcionales(ccIndiceItem).id = Value

        End Set

    End Property

    Public Property ccOpcionalValor() As String
        Get
            Return xccPedido.Opcionales(ccIndiceItem).valor
        End Get
        Set(ByVal Value As String)
            xccPedido.Opcionales(ccIndiceItem).valor = Value

        End Set

    End Property


    ''' <summary>
    ''' The cc request properties write straight into xccPedido fields, with no validation or
    ''' conversion here, except for ccNro.
    ''' </summary>
    Public Property ccFecha() As String
        Get
            Return xccPedido.fecha
        End Get
        Set(ByVal Value As String)
            xccPedido.fecha = Value

        End Set

    End Property

    Public Property ccNro() As String
        Get
            Return xccPedido.nro.ToString
        End Get
        Set(ByVal Value As String)
            ' Only an exactly empty string becomes 0, and there is no Trim as in TimeOutS.
            ' Whitespace-only or non-numeric text goes to CType unchanged, which throws for text
            ' that is not a number. The getter returns the stored Long as text, so an empty input
            ' reads back as "0".
            If Value = "" Then
                Value = "0"
            End If
            xccPedido.nro = CType(Value, Long)
        End Set

    End Property

    Public Property cccodAutorizacion() As String
        Get
            Return xccPedido.codAutorizacion
        End Get
        Set(ByVal Value As String)
            xccPedido.codAutorizacion = Value

        End Set

    End Property

    Public Property cccuitEmisor() As String
        Get
            Return xccPedido.cuitEmisor
        End Get
        Set(ByVal Value As String)
            xccPedido.cuitEmisor = Value

        End Set

    End Property


    Public Property ccdocNroReceptor() As String
        Get
            Return xccPedido.docNroReceptor
        End Get
        Set(ByVal Value As String)
            xccPedido.docNroReceptor = Value

        End Set

    End Property


    Public Property ccdocTipoReceptor() As String
        Get
            Return xccPedido.doctipoReceptor
        End Get
        Set(ByVal Value As String)
            xccPedido.doctipoReceptor = Value

        End Set

    End Property


    Public Property ccTipo() As Integer
        Get
            Return xccPedido.tipo
        End Get
        Set(ByVal Value As Integer)
            xccPedido.tipo = Value

        End Set

    End Property

    Public Property ccPtoVta() As Integer
        Get
            Return xccPedido.ptoVta
        End Get
        Set(ByVal Value As Integer)
            xccPedido.ptoVta = Value

        End Set

    End Property


    Public Property ccImpTotal() As Double
        Get
            Return xccPedido.impTotal
        End Get
        Set(ByVal Value As Double)
            xccPedido.impTotal = Value

        End Set

    End Property


    Public Property ccModo() As String
        Get
            Return xccPedido.modo
        End Get
        Set(ByVal Value As String)
            xccPedido.modo = Value
        End Set
    End Property

    ''' <summary>
    ''' Clearing reallocation of alpgLista to the given count.
    ''' </summary>
    Public Property lpgListaItemCantidad() As Integer
        Get
            Return ilpgListaItemCantidad
        End Get
        Set(ByVal Value As Integer)
            ilpgListaItemCantidad = Value
            ReDim alpgLista(Value - 1)
        End Set

    End Property

    Public ReadOnly Property ccRespuestaResultado() As String
        Get
            Return xccRespuesta.resultado
        End Get
    End Property
    Public ReadOnly Property ccRespuestafchProceso() As String
        Get
            Return xccRespuesta.fchProceso
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when observaciones is Nothing. Use this count to loop ccIndiceItem from 0 to count
    ''' - 1 before reading ccRespuestaObservacionCode or ccRespuestaObservacionMsg.
    ''' </summary>
    Public ReadOnly Property ccRespuestaObservacionItemCantidad() As Integer
        Get
            If xccRespuesta.observaciones Is Nothing Then
                Return 0
            End If
            Return xccRespuesta.observaciones.Length
        End Get
    End Property

    ''' <summary>
    ''' No guard here: observaciones must be non-Nothing and ccIndiceItem in range.
    ''' </summary>
    Public ReadOnly Property ccRespuestaObservacionCode() As Integer
        Get
            Return xccRespuesta.observaciones(ccIndiceItem).code
        End Get
    End Property
    ''' <summary>
    ''' Guards only against Nothing. A non-Nothing array is read at index 0, so it must have at
    ''' least one element; ccRespuestaObservacionMsg1 follows the same rule.
    ''' </summary>
    Public ReadOnly Property ccRespuestaObservacionCode1() As Integer
        Get
            If Not xccRespuesta.observaciones Is Nothing Then
                Return xccRespuesta.observaciones(0).code
            End If
            Return 0
        End Get
    End Property

    Public ReadOnly Property ccRespuestaObservacionMsg1() As String
        Get
            If Not xccRespuesta.observaciones Is Nothing Then
                Return xccRespuesta.observaciones(0).msg
            End If
            Return ""
        End Get
    End Property


    Public ReadOnly Property ccRespuestaObservacionMsg() As String
        Get
            Return xccRespuesta.observaciones(ccIndiceItem).msg
        End Get
    End Property

    ''' <summary>
    ''' Clearing reallocation of accLista to the given count.
    ''' </summary>
    Public Property ccListaItemCantidad() As Integer
        Get
            Return iccListaItemCantidad
        End Get
        Set(ByVal Value As Integer)
            iccListaItemCantidad = Value
            ReDim accLista(Value - 1)
        End Set

    End Property


    ''' <summary>
    ''' Uses ReDim Preserve, unlike the other count setters. Existing error entries are kept when
    ''' the count grows, and entries past the new count are dropped when it shrinks; for example,
    ''' going from 3 to 5 keeps entries 0 to 2 and adds two empty ones.
    ''' </summary>
    Public Property lpgErrorItemCantidad() As Integer
        Get
            Return ilpgErrorItemCantidad
        End Get
        Set(ByVal Value As Integer)
            ilpgErrorItemCantidad = Value
            ReDim Preserve alpgErrores(Value - 1)
        End Set

    End Property

    ''' <summary>
    ''' Same Preserve behaviour as lpgErrorItemCantidad, applied to alspErrores.
    ''' </summary>
    Public Property lspErrorItemCantidad() As Integer
        Get
            Return ilspErrorItemCantidad
        End Get
        Set(ByVal Value As Integer)
            ilspErrorItemCantidad = Value
            ReDim Preserve alspErrores(Value - 1)
        End Set

    End Property


#End Region

End Class
