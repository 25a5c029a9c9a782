''' <summary>
''' Holds one issuer's name, tax number, phone, email, address, province, country and gender as
''' plain strings, filled by the shared CRIAR factory, which copies its eight arguments into a new
''' instance in the same order as the properties and returns it. The argument Nis50 fills
''' NifEmissor, and values pass through unchanged, with no checks.
''' </summary>
Public Class AgEmissor
    Public Property NomeEmissor As String
    Public Property NifEmissor As String
    Public Property TelefoneEmissor As String
    Public Property EmailEmissor As String
    Public Property EnderecoEmissor As String
    Public Property NomeProvinciaEmissor As String
    Public Property NomePaisEmissor As String
    Public Property GeneroEmissor As String

    Public Shared Function CRIAR(Nome50 As String, Nis50 As String, Telefone50 As String,
                                 Email50 As String, Endereco50 As String, Provincia50 As String,
                                 Pais50 As String, Genero50 As String) As AgEmissor

        Dim Retorno As New AgEmissor

        Retorno.NomeEmissor = Nome50
        Retorno.NifEmissor = Nis50
        Retorno.TelefoneEmissor = Telefone50
        Retorno.EmailEmissor = Email50
        Retorno.EnderecoEmissor = Endereco50
        Retorno.NomeProvinciaEmissor = Provincia50
        Retorno.NomePaisEmissor = Pais50
        Retorno.GeneroEmissor = Genero50

        Return Retorno
    End Function
End Class
