' Types that Factura uses and no other file holds, written from how Factura uses them.

Partial Public Class Factura

    ''' <summary>
    ''' Second argument of the lpg error loaders (lpgCargarErrores, lpgCargarErroresReal): the
    ''' list a service error came from. The other callers pass the same values as literals, 0 for
    ''' errores and 1 for erroresFormato.
    ''' </summary>
    Friend Enum TipoError
        Errores = 0
        ErroresFormato = 1
    End Enum

End Class
