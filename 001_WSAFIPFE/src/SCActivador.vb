Imports System.IO
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports System.Security.Cryptography

Partial Public Class Factura
Partial Public Class SCActivador

    Partial Friend Class SCGoogle

        ''' <summary>
        ''' Adds one named value to the pending row GoogleNuevaFila, creating that row on first use.
        ''' Values build up across calls until AgregarFila sends the row, so call this once per
        ''' column and then AgregarFila. strName becomes the element's local name. A second value
        ''' with the same name is added as another element rather than replacing the first.
        ''' </summary>
        Public Function AgregarValorColumna(ByVal strName As String, ByVal strValor As String) As Boolean

            Dim Retorno As Boolean = True

            Try

                If GoogleNuevaFila Is Nothing Then
                    GoogleNuevaFila = New ListEntry()
                End If

                Dim Columna2 = New ListEntry.Custom()
                Columna2.LocalName = strName
                Columna2.Value = strValor

                GoogleNuevaFila.Elements.Add(Columna2)

            Catch ex As Exception

                ' On any failure the pending row keeps what it already had, and error 50 is
                ' reported through UltimoNumeroError and UltimoMensajeError.
                Retorno = False
                Me.iUltimoNumeroError = 50
                Me.strUltimoMensajeError = ex.Message

            End Try
            Return Retorno

        End Function

        ''' <summary>
        ''' Changes one value of the list feed held in memory. The 1-based row and column are turned
        ''' into zero-based Entries and Elements indexes, so nfila 1, ncolumna 3 changes
        ''' Entries(0).Elements(2). Nothing is sent to the server here; ModificarFila must then be
        ''' called for the same row. If conectarConsulta has not loaded a feed, or an index is out
        ''' of range, the catch returns False with error 50.
        ''' </summary>
        Public Function ModificarValorColumna(ByVal nfila As Integer, ByVal ncolumna As Integer, ByVal strValor As String) As Boolean

            Dim Retorno As Boolean = True

            Try

                Dim Hoja As ListEntry = GoogleFeedConsulta.Entries(nfila - 1)
                Dim Columna As ListEntry.Custom = Hoja.Elements(ncolumna - 1)
                Columna.Value = strValor

            Catch ex As Exception

                Retorno = False
                Me.iUltimoNumeroError = 50
                Me.strUltimoMensajeError = ex.Message

            End Try
            Return Retorno

        End Function

        ''' <summary>
        ''' Inserts the pending row built by AgregarValorColumna into the list feed. On success the
        ''' row is cleared, so the next AgregarValorColumna starts a new row. If the insert fails,
        ''' the row is kept, so the call can be repeated without rebuilding it, and error 55 is
        ''' recorded.
        ''' </summary>
        Public Function AgregarFila() As Boolean

            Dim Retorno As Boolean = True

            Try

                GoogleFeedConsulta.Insert(GoogleNuevaFila)

                GoogleNuevaFila = Nothing

            Catch ex As Exception

                Retorno = False
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
            End Try

            Return Retorno

        End Function

        ''' <summary>
        ''' Deletes the row at 1-based position nFila, read as Entries(nFila - 1) of the feed loaded
        ''' by conectarConsulta, by calling the entry's own delete against the server. Any failure,
        ''' such as a position past the last row, returns False with error 55.
        ''' </summary>
        Public Function BorrarFila(ByVal nFila) As Boolean

            Dim Retorno As Boolean = True

            Try

                Dim Fila As ListEntry = GoogleFeedConsulta.Entries(nFila - 1)
                Fila.Delete()


            Catch ex As Exception

                Retorno = False
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
            End Try

            Return Retorno

        End Function

        ''' <summary>
        ''' Sends the row at 1-based position nFila to the server with its current values in memory.
        ''' This is the step that stores changes made by ModificarValorColumna.
        ''' </summary>
        Public Function ModificarFila(ByVal nFila) As Boolean

            Dim Retorno As Boolean = True

            Try

                Dim Fila As ListEntry = GoogleFeedConsulta.Entries(nFila - 1)
                Fila.Update()

            Catch ex As Exception

                Retorno = False
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
            End Try

            Return Retorno

        End Function

        ''' <summary>
        ''' Sends every cell change queued by the CeldaValue setter to the cell feed's batch address
        ''' in one request. If nothing is queued, it returns True without contacting the server.
        ''' </summary>
        Public Function ActualizarCeldas() As Boolean

            Dim Retorno As Boolean = True

            If Me.Lote Is Nothing Then
                Return Retorno
            End If

            ' Exceptions raised by the batch request are not caught here and reach the caller.
            Dim resultFeed As AtomFeed = Me.GoogleFeedCelda.Service.Batch(Me.Lote, New Uri(Me.GoogleFeedCelda.Batch))

            ' Each returned entry holds the status of one queued update. The first status other
            ' than 200 puts that entry's batch id in the message and ends the scan. That id is the
            ' Contador value the cell got when it was queued.
            For Each Entry As CellEntry In resultFeed.Entries
                If Entry.BatchData.Status.Code <> 200 Then
                    Retorno = False
                    Me.strUltimoMensajeError = "fallo celda" + Entry.BatchData.Id
                    Exit For
                End If
            Next

            ' Only a fully successful batch clears the queue and restarts the ids. After a failure
            ' the entries stay in Lote so the same batch can be sent again.
            If Retorno Then
                Me.oLote = Nothing
                Me.Contador = 0
            End If

            Return Retorno

        End Function

        ''' <summary>
        ''' Batch feed that collects pending cell updates. Nothing means no update is queued.
        ''' </summary>
        Friend Property Lote() As AtomFeed
            Get
                Return oLote
            End Get
            Set(ByVal Value As AtomFeed)
                oLote = Value
            End Set
        End Property

        ''' <summary>
        ''' Last batch id given out by the CeldaValue setter. Each queued cell takes the next value,
        ''' so the cells of one batch are numbered 1, 2, 3 and so on.
        ''' </summary>
        Friend Property Contador() As Integer
            Get
                Return iContador
            End Get
            Set(ByVal Value As Integer)
                iContador = Value
            End Set
        End Property

        ''' <summary>
        ''' Number of the last error, using one code per method: 1 for Conectar, 2 for ConectarHoja,
        ''' 3 for conectarCelda, 7 for a cell write. The methods of this class do not reset it on
        ''' success, so read it right after a call that failed.
        ''' </summary>
        Friend ReadOnly Property UltimoNumeroError() As Integer
            Get
                Return iUltimoNumeroError
            End Get
        End Property

        Friend ReadOnly Property UltimoMensajeError() As String
            Get
                Return strUltimoMensajeError
            End Get
        End Property

        ''' <summary>
        ''' Reads the cell at row nFila, column nColumna of the cell feed loaded by conectarCelda,
        ''' or queues a write to it. The two numbers are passed straight to the CellFeed indexer. A
        ''' write does not reach the server: it sets the cell's input value, marks the entry as a
        ''' batch update with the next Contador value and adds it to Lote, so ActualizarCeldas must
        ''' be called afterwards. A failure in the setter only records error 7 and the message.
        ''' </summary>
        Default Friend Property CeldaValue(ByVal nFila, ByVal nColumna) As String

            Get
                Return GoogleFeedCelda(nFila, nColumna).Value
            End Get

            Set(ByVal value As String)
                'y este código muestra cómo actualizar el valor de la celda

                Try
                    Dim CellFeed = GoogleFeedCelda
                    Dim Entrada As CellEntry = CellFeed(nFila, nColumna)
                    Entrada.Cell.InputValue = value

                    ' The counter is raised before it is used, so the first queued cell after a
                    ' reset gets the id "1".
                    iContador += 1

                    CType(Entrada, AtomEntry).BatchData = New GDataBatchEntryData(iContador.ToString(), GDataBatchOperationType.update)

                    ' The batch feed is created from the cell feed on the first queued write. It
                    ' is reused until ActualizarCeldas succeeds or ConectarHoja switches sheets.
                    If Me.Lote Is Nothing Then
                        Me.oLote = New AtomFeed(GoogleFeedCelda)
                    End If
                    Me.oLote.Entries.Add(Entrada)

                Catch ex As Exception
                    iUltimoNumeroError = 7
                    strUltimoMensajeError = ex.Message
                End Try

            End Set

        End Property

        ''' <summary>
        ''' Reads the value at a 1-based row and column of the list feed loaded by conectarConsulta;
        ''' for example, (2, 1) reads Entries(1).Elements(0). Any failure, including no feed or an
        ''' index out of range, returns an empty string, so that result looks the same as an empty
        ''' cell. The setter ignores the value it is given; ModificarValorColumna is the way to
        ''' write.
        ''' </summary>
        Friend Property CeldaValueconsulta(ByVal nFila, ByVal nColumna) As String

            Get

                Try

                    Dim Fila As ListEntry = GoogleFeedConsulta.Entries(nFila - 1)
                    Dim Elements As ListEntry.CustomElementCollection
                    Dim Element As ListEntry.Custom

                    Elements = Fila.Elements()
                    Element = Elements(nColumna - 1)

                    Return Element.Value

                Catch ex As Exception
                    Return ""
                End Try

            End Get
            Set(ByVal value As String)

            End Set

        End Property

        ''' <summary>
        ''' With True, returns the number of rows in the list feed. With False, returns the number
        ''' of values in the first row, which is taken as the column count of every row. Any failure
        ''' returns 0; this includes no feed loaded, and, for False, an empty feed, because
        ''' Entries(0) then throws.
        ''' </summary>
        Friend Property CeldaCountConsulta(ByVal bFilaONoFila As Boolean) As Integer

            Get

                Try

                    If bFilaONoFila Then

                        Return GoogleFeedConsulta.Entries.Count

                    Else

                        Dim Fila As ListEntry = GoogleFeedConsulta.Entries(0)
                        Dim Celdas As ListEntry.CustomElementCollection = Fila.Elements()
                        Return Celdas.Count

                    End If


                Catch ex As Exception
                    Return 0
                End Try

            End Get
            Set(ByVal value As Integer)

            End Set

        End Property

        Private Property GoogleEntryCelda() As CellEntry

            Get
                Return Me.gGoogleEntryCelda
            End Get
            Set(ByVal value As CellEntry)
                Me.gGoogleEntryCelda = value
            End Set

        End Property

        ''' <summary>
        ''' Cell feed for the range chosen by conectarCelda. CeldaValue reads and queues cells from
        ''' it, and ActualizarCeldas posts to its batch address.
        ''' </summary>
        Private Property GoogleFeedCelda() As CellFeed

            Get
                Return Me.gGoogleFeedCelda
            End Get
            Set(ByVal value As CellFeed)
                Me.gGoogleFeedCelda = value
            End Set

        End Property

        Private Property GoogleQueryCelda() As CellQuery

            Get
                Return Me.gGoogleQueryCelda
            End Get
            Set(ByVal value As CellQuery)
                Me.gGoogleQueryCelda = value
            End Set

        End Property

        ''' <summary>
        ''' Worksheet chosen by ConectarHoja. conectarCelda and conectarConsulta take their feed
        ''' links from it, so both need a successful ConectarHoja first.
        ''' </summary>
        Private Property GoogleEntryHoja() As WorksheetEntry

            Get
                Return Me.gGoogleEntryHoja
            End Get
            Set(ByVal value As WorksheetEntry)
                Me.gGoogleEntryHoja = value
            End Set

        End Property

        Private Property GoogleFeedHoja() As WorksheetFeed

            Get
                Return Me.gGoogleFeedHoja
            End Get
            Set(ByVal value As WorksheetFeed)
                Me.gGoogleFeedHoja = value
            End Set

        End Property

        Private Property GoogleQueryHoja() As WorksheetQuery

            Get
                Return Me.gGoogleQueryHoja
            End Get
            Set(ByVal value As WorksheetQuery)
                Me.gGoogleQueryHoja = value
            End Set

        End Property

        Private Property GoogleFeedDocumento() As SpreadsheetFeed

            Get
                Return Me.gGoogleFeedDocumento
            End Get
            Set(ByVal value As SpreadsheetFeed)
                Me.gGoogleFeedDocumento = value
            End Set

        End Property

        ''' <summary>
        ''' Spreadsheet chosen by Conectar, or Nothing when no title matched. ConectarHoja reads its
        ''' worksheets link.
        ''' </summary>
        Private Property GoogleEntryDocumento() As SpreadsheetEntry

            Get
                Return Me.gGoogleEntryDocumento
            End Get
            Set(ByVal value As SpreadsheetEntry)
                Me.gGoogleEntryDocumento = value
            End Set

        End Property

        Private Property GoogleQueryDocumento() As SpreadsheetQuery

            Get
                Return Me.gGoogleQueryDocumento
            End Get
            Set(ByVal value As SpreadsheetQuery)
                Me.gGoogleQueryDocumento = value
            End Set

        End Property

        ''' <summary>
        ''' Signed-in service created by Conectar. It runs the document, worksheet and cell queries;
        ''' the list query instead goes through the service attached to the worksheet entry.
        ''' </summary>
        Private Property GoogleConexion() As SpreadsheetsService

            Get
                Return Me.gGoogleConexion
            End Get
            Set(ByVal value As SpreadsheetsService)
                Me.gGoogleConexion = value
            End Set

        End Property

        Private Property GoogleQueryConsulta() As ListQuery

            Get
                Return Me.gGoogleQueryConsulta
            End Get
            Set(ByVal value As ListQuery)
                Me.gGoogleQueryConsulta = value
            End Set

        End Property


        ''' <summary>
        ''' Loads the worksheet's cells within the given bounds and replaces any earlier cell feed.
        ''' For example, columns 1 to 3 and rows 2 to 10 ask for at most 3 × 9 = 27 cells. Queued
        ''' updates in Lote are left as they are. Error 3 is recorded on failure, including when no
        ''' worksheet has been chosen.
        ''' </summary>
        Public Function conectarCelda(ByVal nColumnaMin As Integer, ByVal nColumnaMax As Integer, ByVal nFilaMin As Integer, ByVal nFilaMax As Integer) As Boolean

            Dim Retorno As Boolean = False
            Dim exp As Exception = Nothing

            Try

                Dim CellFeedLink As AtomLink

                ' The worksheet entry's cells-feed link gives the address the cell query is built
                ' on.
                CellFeedLink = GoogleEntryHoja.Links.FindService("http://schemas.google.com/spreadsheets/2006#cellsfeed", Nothing)


                Me.GoogleQueryCelda = New CellQuery(CellFeedLink.HRef.ToString())

                Me.GoogleQueryCelda.MaximumColumn = nColumnaMax
                Me.GoogleQueryCelda.MaximumRow = nFilaMax
                Me.GoogleQueryCelda.MinimumColumn = nColumnaMin
                Me.GoogleQueryCelda.MinimumRow = nFilaMin

                Me.GoogleFeedCelda = Me.GoogleConexion.Query(Me.GoogleQueryCelda)

                Retorno = True

            Catch ex As Exception

                exp = ex
                Me.iUltimoNumeroError = 3
                Me.strUltimoMensajeError = exp.Message

            End Try

            conectarCelda = Retorno

        End Function

        ''' <summary>
        ''' Loads the worksheet's rows through its list feed, filtered by strConsulta, which is set
        ''' as the list query's structured query. All the row-position methods refer to the rows of
        ''' this feed. An empty or invalid filter is passed on as given.
        ''' </summary>
        Public Function conectarConsulta(ByVal strConsulta As String) As Boolean

            Dim Retorno As Boolean = False

            Try

                Dim oListLink As AtomLink

                oListLink = GoogleEntryHoja.Links.FindService("http://schemas.google.com/spreadsheets/2006#listfeed", Nothing)

                Me.GoogleQueryConsulta = New ListQuery(oListLink.HRef.ToString())
                Me.GoogleQueryConsulta.SpreadsheetQuery = strConsulta

                Me.GoogleFeedConsulta = GoogleEntryHoja.Service.Query(Me.GoogleQueryConsulta)

                Retorno = True

            Catch ex As Exception

                Me.strUltimoMensajeError = ex.Message
                Me.iUltimoNumeroError = 555
                ' On failure the feed is cleared, so the row methods fail into their own error
                ' paths instead of acting on rows from an earlier query.
                Me.GoogleFeedConsulta = Nothing

            End Try

            conectarConsulta = Retorno

        End Function

        ''' <summary>
        ''' Lists the worksheets of the spreadsheet chosen by Conectar and keeps the first one whose
        ''' title equals strHoja. If no title matches, it returns False without setting an error
        ''' number. If Conectar found no spreadsheet, the catch reports error 2.
        ''' </summary>
        Public Function ConectarHoja(ByVal strHoja As String) As Boolean

            Dim Retorno As Boolean = False
            Dim exp As Exception = Nothing


            Try

                Dim vEntry As WorksheetEntry
                Dim oListLink As AtomLink

                oListLink = GoogleEntryDocumento.Links.FindService("http://schemas.google.com/spreadsheets/2006#worksheetsfeed", Nothing)

                Me.GoogleQueryHoja = New WorksheetQuery(oListLink.HRef.ToString())
                Me.GoogleFeedHoja = Me.GoogleConexion.Query(Me.GoogleQueryHoja)

                For Each vEntry In GoogleFeedHoja.Entries

                    If vEntry.Title.Text = strHoja Then

                        Me.GoogleEntryHoja = vEntry
                        Retorno = True
                        ' Leaves the loop at the first match.
                        GoTo TerminoConBien

                    End If

                Next

TerminoConBien:

                ' Queued updates belong to the cells of the previous worksheet, so a successful
                ' switch drops them and restarts the batch ids at 1.
                If Retorno Then
                    Me.iContador = 0
                    Me.oLote = Nothing
                End If

            Catch ex As Exception

                exp = ex
                Me.iUltimoNumeroError = 2
                Me.strUltimoMensajeError = exp.Message

            End Try

            ConectarHoja = Retorno

        End Function

        ''' <summary>
        ''' Signs in with the account name and password, then lists the spreadsheets that account
        ''' can see and keeps the first whose title equals strDocumento. If no title matches, it
        ''' returns False with no error number. If sign-in or the query throws, error 1 is recorded.
        ''' </summary>
        Public Function Conectar(ByVal strGmail As String, ByVal strPassWord As String, strDocumento As String) As Boolean

            Dim Retorno As Boolean = False
            Dim exp As Exception = Nothing

            Try

                'Authenticating the User
                Me.GoogleConexion = New SpreadsheetsService("SC-HOJA-1")
                Me.GoogleConexion.setUserCredentials(strGmail, strPassWord)

                Me.GoogleQueryDocumento = New SpreadsheetQuery()

                'We can use this query object to retrieve a spreadsheet feed authorized as the user
                Me.GoogleFeedDocumento = Me.GoogleConexion.Query(Me.gGoogleQueryDocumento)

                ' Cleared before the search, so a failed lookup does not leave a spreadsheet from
                ' an earlier call selected.
                Me.GoogleEntryDocumento = Nothing

                For Each objeto As SpreadsheetEntry In GoogleFeedDocumento.Entries

                    If objeto.Title.Text = strDocumento Then

                        Me.GoogleEntryDocumento = objeto
                        Retorno = True
                        Exit For

                    End If

                Next

            Catch ex As Exception

                exp = ex
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = exp.Message

            End Try

            Conectar = Retorno

        End Function
        ''' <summary>
        ''' Starts with no queued cell updates and with batch ids counting from 1.
        ''' </summary>
        Public Sub New()
            Me.iContador = 0
            Me.oLote = Nothing
        End Sub

    End Class


    Partial Friend Class SCSeguridad


        ''' <summary>
        ''' Number of the last error. Unlike in SCGoogle, each file and text method here sets it
        ''' back to 0 at its start, so 0 after such a call means no exception was caught.
        ''' </summary>
        Public ReadOnly Property UltimoNumeroError() As Integer

            Get
                Return iUltimoNumeroError
            End Get

        End Property

        Public ReadOnly Property UltimoMensajeError() As String

            Get
                Return strUltimoMensajeError
            End Get

        End Property


        ''' <summary>
        ''' Builds an 8-character key from the characters at zero-based positions 2^1 to 2^8, that
        ''' is 2, 4, 8, 16, 32, 64, 128 and 256. strDatos must therefore have at least 257
        ''' characters, or Substring throws. When the characters are ASCII, such as those of a
        ''' Base64 string, the key encodes to exactly 8 bytes, the key and IV length the DES methods
        ''' below need.
        ''' </summary>
        Public Function GenerarClave(ByVal strDatos As String) As String

            Dim Retorno As String = ""
            Dim a As Integer

            For a = 1 To 8

                ' 2 ^ a is a Double and is converted to Integer for Substring.
                Retorno = Retorno & strDatos.Substring(2 ^ a, 1)

            Next

            GenerarClave = Retorno

        End Function
        ''' <summary>
        ''' Returns the Base64 form of 1025 random bytes from the cryptographic generator; New
        ''' Byte(1024) allocates indexes 0 to 1024. 1025 bytes are 341 full 3-byte groups plus 2, so
        ''' the result is always 342 × 4 = 1368 characters ending in a single '='. That is more than
        ''' the 257 characters GenerarClave needs.
        ''' </summary>
        Public Function ArmarClave() As String

            Dim Retorno As String = ""
            Dim bytes() As Byte = New Byte(1024) {}
            Dim random As New RNGCryptoServiceProvider()
            random.GetBytes(bytes)

            'that is the buffer with random bytes
            Retorno = System.Convert.ToBase64String(bytes)

            'that is randomly generated base64 string

            ArmarClave = Retorno

        End Function

        ''' <summary>
        ''' Encrypts texto with DES and writes the ciphertext to sOutputFilename, replacing any
        ''' existing file. sKey is used as both key and IV and must encode to 8 ASCII bytes;
        ''' otherwise the key assignment throws and the method returns False. Characters outside
        ''' ASCII become '?' before encryption.
        ''' </summary>
        Public Function Archivar(ByVal texto As String, _
                           ByVal sOutputFilename As String, _
                           ByVal sKey As String) As Boolean
            '-----------------------------------------------------------
            ' Encrypts a file using the Data Encryption 
            ' Standard (DES)
            '-----------------------------------------------------------

            Archivar = True
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Try

                ' Create a file stream to write the encrypted file
                Dim fsOutput As New FileStream(sOutputFilename, _
                                                FileMode.Create, _
                                                FileAccess.Write)

                ' Create variables to help with read and write
                Dim desprovider As New DESCryptoServiceProvider     ' Declare variables
                desprovider.Key = Text.Encoding.ASCII.GetBytes(sKey)
                desprovider.IV = Text.Encoding.ASCII.GetBytes(sKey)

                Dim mibitet As New System.Text.ASCIIEncoding
                Dim midkascii As String
                midkascii = mibitet.GetString(desprovider.Key)


                'Create variables to help wth read and write
                Dim desencrypt As ICryptoTransform   ' Declare variables
                desencrypt = desprovider.CreateEncryptor()

                ' Create the write stream which will encrypt
                Dim encstream As New CryptoStream(fsOutput, _
                                                    desencrypt, _
                                                    CryptoStreamMode.Write)

                Dim bytearrayinput() As Byte = New Byte(texto.Length() - 1) {}

                Dim mibite2 As New System.Text.ASCIIEncoding

                bytearrayinput = mibite2.GetBytes(texto)

                encstream.Write(bytearrayinput, 0, bytearrayinput.Length())
                ' Closing the crypto stream writes the final padded block and also closes the file
                ' stream beneath it. Without this the file would lack its last block.
                encstream.Close()

            Catch ex As Exception
                Archivar = False
                iUltimoNumeroError = CInt(Hexagesimal.H2)
                strUltimoMensajeError = ex.Message
            End Try

        End Function


        ''' <summary>
        ''' Decrypts a file written by Archivar with the same 8-character sKey and returns the text.
        ''' Any failure returns an empty string with error H5; with a wrong key, the failure usually
        ''' comes from invalid padding.
        ''' </summary>
        Public Function DesArchivar(ByVal sInputFilename As String, _
                                    ByVal sKey As String) As String
            '-----------------------------------------------------------
            ' Decrypts a file using the Data Encryption 
            ' Standard (DES)
            '-----------------------------------------------------------
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            DesArchivar = ""

            Try


                Dim desprovider As New DESCryptoServiceProvider
                desprovider.Key = Text.Encoding.ASCII.GetBytes(sKey)
                desprovider.IV = Text.Encoding.ASCII.GetBytes(sKey)


                ' Create a file stream to read the file that should be 
                ' decrypted
                Dim fsInput As New FileStream(sInputFilename, _
                                                FileMode.Open, _
                                                FileAccess.Read)

                Dim desdecrypt As ICryptoTransform      ' Declare variables
                desdecrypt = desprovider.CreateDecryptor()

                ' Create the read stream which will decrypt
                Dim encstream As CryptoStream
                encstream = New CryptoStream(fsInput, desdecrypt, CryptoStreamMode.Read)

                ' The reader reads until the crypto stream ends, and that stream strips the
                ' padding.
                DesArchivar = (New StreamReader(encstream)).ReadToEnd()

                encstream.Close()

            Catch ex As Exception
                iUltimoNumeroError = CInt(Hexagesimal.H5)
                strUltimoMensajeError = ex.Message
            End Try



        End Function

        ''' <summary>
        ''' Applies the same DES encryption as Archivar, but in memory, and returns the ciphertext
        ''' as Base64. For example, a 5-character text pads to one 8-byte block and gives 12 Base64
        ''' characters. On failure it returns an empty string with error H2.
        ''' </summary>
        Public Function Comprimir(ByVal texto As String, _
                                   ByVal sKey As String) As String

            '-----------------------------------------------------------
            ' Encrypts a text using the Data Encryption 
            ' Standard (DES) and returns it as Base 64
            '-----------------------------------------------------------
            Dim Retorno As String = ""
            Dim Exito As Boolean = True
            Dim ms As New IO.MemoryStream
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Try

                ' Create variables to help with read and write
                Dim desprovider As New DESCryptoServiceProvider     ' Declare variables
                desprovider.Key = Text.Encoding.ASCII.GetBytes(sKey)
                desprovider.IV = Text.Encoding.ASCII.GetBytes(sKey)

                Dim mibitet As New System.Text.ASCIIEncoding
                Dim midkascii As String
                midkascii = mibitet.GetString(desprovider.Key)


                'Create variables to help wth read and write
                Dim desencrypt As ICryptoTransform   ' Declare variables
                desencrypt = desprovider.CreateEncryptor()

                ' Create the write stream which will encrypt
                Dim encstream As New CryptoStream(ms, _
                                                    desencrypt, _
                                                    CryptoStreamMode.Write)


                ' es lineal
                Dim bytearrayinput() As Byte = New Byte(texto.Length() - 1) {}

                Dim mibite2 As New System.Text.ASCIIEncoding

                bytearrayinput = mibite2.GetBytes(texto)
                encstream.Write(bytearrayinput, 0, bytearrayinput.Length())
                ' Writes the padding block into ms before ms is read. Reading first would miss the
                ' last block.
                encstream.FlushFinalBlock()


                ' Rewinds to the start so Read copies the whole ciphertext into arr, which is
                ' sized to the exact stream length.
                ms.Position = 0
                Dim arr(CInt(ms.Length() - 1)) As Byte
                ms.Read(arr, 0, CInt(ms.Length))

                Retorno = System.Convert.ToBase64String(arr)

                encstream.Close()

            Catch ex As Exception

                iUltimoNumeroError = CInt(Hexagesimal.H2)
                strUltimoMensajeError = ex.Message

            End Try

            Comprimir = Retorno

        End Function

        ''' <summary>
        ''' Reverses Comprimir: decodes the Base64 text, decrypts it with the same 8-character key
        ''' and returns the plain text. It returns an empty string with error H5 if the text is not
        ''' valid Base64, the key has the wrong length or decryption fails.
        ''' </summary>
        Public Function DesComprimir(ByVal texto As String, _
                                      ByVal sKey As String) As String
            '-----------------------------------------------------------
            ' Decrypts a Base 64 text using the Data Encryption 
            ' Standard (DES)
            '-----------------------------------------------------------
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            DesComprimir = ""

            Try

                Dim desprovider As New DESCryptoServiceProvider
                desprovider.Key = Text.Encoding.ASCII.GetBytes(sKey)
                desprovider.IV = Text.Encoding.ASCII.GetBytes(sKey)

                Dim byteArrayInput As Byte()

                '    le saco el formato de 64 bites

                byteArrayInput = System.Convert.FromBase64String(texto)

                Dim ms As New IO.MemoryStream(byteArrayInput)

                Dim desdecrypt As ICryptoTransform      ' Declare variables
                desdecrypt = desprovider.CreateDecryptor()

                ' Create the read stream which will decrypt
                Dim encstream As CryptoStream
                encstream = New CryptoStream(ms, desdecrypt, CryptoStreamMode.Read)

                DesComprimir = (New IO.StreamReader(encstream)).ReadToEnd()

                encstream.Close()

            Catch ex As Exception
                iUltimoNumeroError = CInt(Hexagesimal.H5)
                strUltimoMensajeError = ex.Message
            End Try

        End Function

        ''' <summary>
        ''' Writes a package that carries its own key source. A fresh 1368-character string comes
        ''' from ArmarClave, GenerarClave takes an 8-character key from it, and texto is encrypted
        ''' to Base64 with that key. The file holds the ciphertext followed directly by the random
        ''' string, which DesEmpaquetar splits off again to rebuild the key.
        ''' </summary>
        Public Function Empaquetar(ByVal texto As String, _
                                   ByVal ArchivoDestino As String) As Boolean
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            Dim Retorno As Boolean = True
            Dim key As String = ""
            Dim hashKey As String = ""

            Try

                hashKey = ArmarClave()
                key = GenerarClave(hashKey)
                Dim comprimido As String
                ' Comprimir catches its own exceptions. On failure it returns an empty string and
                ' sets its error number, and this method still writes the file and returns True,
                ' so callers check UltimoNumeroError as well as the result.
                comprimido = Comprimir(texto, key)
                ' WriteAllText replaces any existing file, and AppendAllText adds the random
                ' string with no separator.
                File.WriteAllText(ArchivoDestino, comprimido)
                File.AppendAllText(ArchivoDestino, hashKey)

            Catch ex As Exception

                Retorno = False
                iUltimoNumeroError = CInt(Hexagesimal.H14)
                strUltimoMensajeError = ex.Message

            End Try

            Return Retorno

        End Function

        ''' <summary>
        ''' Reads a package written by Empaquetar. The last Hexagesimal.D1368 characters are taken
        ''' as the random string and everything before them as the Base64 ciphertext, so that count
        ''' must equal the length of ArmarClave's output for the split to fall on the boundary. The
        ''' key is rebuilt with GenerarClave and the text is decrypted by DesComprimir, whose
        ''' failures keep its own error number and return an empty string.
        ''' </summary>
        Public Function DesEmpaquetar(ByVal ArchivoOrigen As String) As String
            '-----------------------------------------------------------
            ' Decrypts a file using the Data Encryption 
            ' Standard (DES)
            '-----------------------------------------------------------
            Dim Retorno As String = ""
            Dim auxiliar As String = ""
            Dim des As String = ""
            Dim hash = ""
            Dim Texto As String = ""
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Try

                auxiliar = File.ReadAllText(ArchivoOrigen)

                ' quito el authtag
                Texto = auxiliar.Substring(0, auxiliar.Length - Hexagesimal.D1368)

                'separo el hash
                hash = auxiliar.Substring(auxiliar.Length - Hexagesimal.D1368, Hexagesimal.D1368)

                'armo la clave des
                des = GenerarClave(hash)

                Retorno = DesComprimir(Texto, des)

            Catch ex As Exception
                iUltimoNumeroError = CInt(Hexagesimal.HA)
                strUltimoMensajeError = ex.Message
            End Try

            DesEmpaquetar = Retorno

        End Function

        ''' <summary>
        ''' Checks a license file made of three parts: Base64 license text, then a Base64
        ''' HMAC-SHA256 signature of tamanorecorte characters, then a key string of tamanoaleatorio
        ''' characters at the very end. GenerarClave turns the key string into an 8-character HMAC
        ''' key, so it needs at least 257 characters. The decoded license text is returned only when
        ''' its signature matches; otherwise the result is an empty string with error HB, or HA when
        ''' reading, splitting or Base64 decoding fails.
        ''' </summary>
        Public Function DesEmpaquetarJ(ByVal ArchivoOrigen As String) As String
            '-----------------------------------------------------------
            ' Reads a license file and checks its signature
            '-----------------------------------------------------------
            Dim Retorno As String = ""
            Dim auxiliar As String = ""
            Dim authparaser As String = ""
            Dim des As String = ""
            Dim hash = ""
            Dim Texto As String = ""
            Dim stringrecortado As String
            Dim tamanoaleatorio As Integer
            ' The stored signature is compared with the Base64 of a 32-byte SHA-256 HMAC, which is
            ' 44 characters long, so tamanorecorte must give that length for a match to be
            ' possible.
            Dim tamanorecorte As Integer = Hexagesimal.H2C
            tamanoaleatorio = PermisoWSMTXCAcaea
            Dim licencia As String = ""
            Dim licenciaOriginal As String = ""
            Dim authtaggenerado As String = ""
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Try

                'Parte de la licencia A
                licencia = File.ReadAllText(ArchivoOrigen)

                Dim strsinbase64a12 As String
                ' The parts are cut from the end backwards. For example, with a total length of
                ' 1000, a key of, say, 300 characters and a 44-character signature, the key is
                ' 700–999, the signature 656–699 and the license 0–655.
                stringrecortado = licencia.Length
                strsinbase64a12 = licencia.Substring(stringrecortado - tamanoaleatorio, tamanoaleatorio)
                authparaser = licencia.Substring(stringrecortado - tamanoaleatorio - tamanorecorte, tamanorecorte)

                licenciaOriginal = licencia.Substring(0, stringrecortado - tamanoaleatorio - tamanorecorte)

                ' The license part is decoded from Base64 to ASCII text before the check, so the
                ' HMAC covers the decoded text and not its Base64 form.
                Dim convertirdesdebase64 As Byte() = System.Convert.FromBase64String(licenciaOriginal)
                licenciaOriginal = System.Text.Encoding.ASCII.GetString(convertirdesdebase64)

                des = GenerarClave(strsinbase64a12)

                Dim mibite As New System.Text.ASCIIEncoding
                Dim miKey() As Byte = mibite.GetBytes(des)

                ' The HMAC key is the 8 ASCII bytes of the key that GenerarClave took from the
                ' trailing key string.
                Dim miHMACSHA256 As New HMACSHA256(miKey)
                Dim miHMACSHA256Hash As Byte()
                Dim miHMACSHA256HashString As String
                Dim miHMACSHA256ByteArray1() As Byte = mibite.GetBytes(licenciaOriginal)
                Dim miMemoryStream As New System.IO.MemoryStream(miHMACSHA256ByteArray1)
                miHMACSHA256Hash = miHMACSHA256.ComputeHash(miMemoryStream)
                miHMACSHA256HashString = Convert.ToBase64String(miHMACSHA256Hash)


                ' This is an exact string comparison, so any difference in a single signature
                ' character rejects the license.
                If miHMACSHA256HashString = authparaser Then
                    Retorno = licenciaOriginal
                Else
                    iUltimoNumeroError = CInt(Hexagesimal.HB)
                    strUltimoMensajeError = "licencia no valida 2"
                End If

            Catch ex As Exception
                iUltimoNumeroError = CInt(Hexagesimal.HA)
                strUltimoMensajeError = ex.Message
            End Try

            DesEmpaquetarJ = Retorno

        End Function


    End Class

End Class 'SCActivador
End Class 'Factura
