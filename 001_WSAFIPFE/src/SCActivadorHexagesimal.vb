Partial Public Class Factura
    Partial Public Class SCActivador

        ''' <summary>
        ''' Numbers that SCSeguridad uses, each named by its value: H for hexadecimal, D for
        ''' decimal. D1368 is the Base64 length of ArmarClave's 1025 random bytes, H2C (44) that of
        ''' an HMAC-SHA256; the others are error numbers.
        ''' </summary>
        Friend Enum Hexagesimal
            H2 = &H2
            H5 = &H5
            HA = &HA
            HB = &HB
            H14 = &H14
            H2C = &H2C
            D1368 = 1368
        End Enum

    End Class
End Class
