' What a COM caller does with the library: create Factura, start it in test mode with a
' certificate, ask for an access ticket to wsfev1 and have one invoice authorized.
' Usage: Ejemplo CUIT CERTIFICADO.p12 CLAVE
Module Program

    Function Main(args As String()) As Integer
        Dim cuit As String = args(0)
        Dim fe As New WSAFIPFE.Factura

        ' iniciar reports failure only through its False result and UltimoMensajeError, so the run
        ' stops here before any ticket is requested.
        If Not fe.iniciar(WSAFIPFE.Factura.modoFiscal.Test, cuit, args(1), "") Then
            Console.WriteLine("iniciar: " & fe.UltimoMensajeError)
            Return 1
        End If
        fe.ArchivoCertificadoPassword = args(2)

        If Not fe.f1ObtenerTicketAcceso() Then
            Console.WriteLine("f1ObtenerTicketAcceso: " & fe.UltimoNumeroError & " " & fe.UltimoMensajeError)
            Return 1
        End If

        Dim ptoVta As Integer = 1, tipo As Integer = 6
        ' The next number is ultimo + 1; if the last authorized is 41, desde and hasta are both
        ' 42, which is the single invoice CantReg = 1 declares.
        Dim ultimo As Integer = fe.F1CompUltimoAutorizado(ptoVta, tipo)
        Console.WriteLine("Último autorizado: " & ultimo)

        fe.F1CabeceraCantReg = 1
        fe.F1CabeceraPtoVta = ptoVta
        fe.F1CabeceraCbteTipo = tipo
        fe.f1IndiceItem = 0
        fe.F1DetalleConcepto = 1
        fe.F1DetalleDocTipo = 99
        fe.F1DetalleDocNro = "0"
        fe.F1DetalleCbteDesde = ultimo + 1
        fe.F1DetalleCbteHasta = ultimo + 1
        fe.F1DetalleCbteFch = Date.Today.ToString("yyyyMMdd")
        ' The total adds up the amounts below: 100 net + 21 IVA + 0 + 0 + 0 = 121, and the 21 is
        ' 21% of the 100 taxable base.
        fe.F1DetalleImpTotal = 121
        fe.F1DetalleImpTotalConc = 0
        fe.F1DetalleImpNeto = 100
        fe.F1DetalleImpOpEx = 0
        fe.F1DetalleImpTrib = 0
        fe.F1DetalleImpIva = 21
        fe.F1DetalleMonId = "PES"
        fe.F1DetalleMonCotiz = 1
        fe.F1DetalleCondicionIvaReceptor = 5
        fe.F1DetalleIvaItemCantidad = 1
        ' Set back to 0 before the IVA fields and again before reading the answer, so those
        ' properties work on entry 0.
        fe.f1IndiceItem = 0
        fe.F1DetalleIvaId = 5
        fe.F1DetalleIvaBaseImp = 100
        fe.F1DetalleIvaImporte = 21

        Dim ok As Boolean = fe.F1CAESolicitar()
        fe.f1IndiceItem = 0
        Console.WriteLine("Resultado: " & fe.F1RespuestaResultado)
        Console.WriteLine("Comprobante: " & fe.F1RespuestaDetalleCbteDesde)
        Console.WriteLine("CAE: " & fe.F1RespuestaDetalleCae)
        Console.WriteLine("Vencimiento: " & fe.F1RespuestaDetalleCAEFchVto)
        Console.WriteLine("Último error: " & fe.UltimoNumeroError & " " & fe.UltimoMensajeError)
        ' The exit code is 0 only when F1CAESolicitar returned True; the answer fields are printed
        ' either way.
        Return If(ok, 0, 1)
    End Function

End Module
