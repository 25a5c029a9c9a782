''' <summary>
''' Carries one customer's data next to page-level values such as company name, report title, logo
''' path, operator, signature date and footers, all as auto-implemented properties. Most properties
''' are strings, which start as Nothing. VolumeDeCompras and SaldoContacorrente are Double and start
''' at zero. Each of these two has a String partner ending in Texto, but the class never derives one
''' from the other, so the code that fills an instance must set both.
''' </summary>
Public Class ImprimirCLIENTESGeral
    Public Property NumeroOrdem As String
    Public Property CabecalhoParaHorizontal As String
    Public Property NomeEmpresa As String
    Public Property TituloRelatorio As String
    Public Property NomeResponsavel As String
    Public Property DataAssinatura As String
    Public Property RodapeBublicidade As String
    Public Property RodapeAGT As String
    Public Property CaminhoDaLogo As String
    Public Property NomeOperador As String
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property Telefone As String
    Public Property Email As String
    Public Property NifDoCliente As String
    Public Property NomeCidade As String
    Public Property VolumeDeCompras As Double
    Public Property VolumeDeComprasTexto As String
    Public Property DataDaPrimeiraCompra As String
    Public Property DataDaUltimaCompra As String
    Public Property SaldoContacorrente As Double
    Public Property SaldoContacorrenteTexto As String
    Public Property DataRegisto As String
    Public Property GeneroDoCliente As String
    Public Property Nomeprovincia As String
    Public Property NomeMunicipio As String
    Public Property NomeCategoria As String
    Shared Function CRIAR_LISTA() As List(Of ImprimirCLIENTESGeral)

    End Function

End Class
