' Types that cfeur's prueba2 and EnviarCAE use and no other file holds: the electronic invoice
' (CFE) schema types of the Uruguayan tax office and its test service's client, with only the
' members cfeur sets.

Namespace utipos

    Public Class EnvioCFE
    End Class

    Public Class CFEDefType
    End Class

    Public Class CFEDefTypeEFact
    End Class

    Public Class SignatureType
    End Class

    ''' <summary>
    ''' Authorization (CAE) of a number range: its data, signing time and version.
    ''' </summary>
    Public Class CAEdefType
        Public DA As CAEdefTypeDA
        Public TmstFrma As Date
            Public version As String
    End Class

    ''' <summary>
    ''' Data of a CAE: document type, issuer, series, range and dates.
    ''' </summary>
    Public Class CAEdefTypeDA
        Public TCFE As Integer
        Public RucE As String
        Public TA As String
        Public NA As String
        Public Serie As String
        Public DNro As String
        Public HNro As String
            Public FA As Date
            Public FVD As Date
    End Class

End Namespace

Namespace cfeurtest

    ''' <summary>
    ''' Client of the test service at cfeur.DireccionServicioTest.
    ''' </summary>
    Public Class WS_eFactura
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    End Class

    Public Class Data
    End Class

End Namespace
