Imports Xunit

' 015 DadosDaEmpresa: the company's header and the logged-in user (through 012
' DadosDoUtilizadorLogado) that the 013 cash and withholding reports print.
Public Class DadosDaEmpresaTests
    <Fact>
    Public Sub CabecalhoEUtilizadorDosRelatorios()
        Dim St = CRIAR_BASE_DE_DADOS(
            "UPDATE tb00ParametrosEmpresa SET Designacao = 'EMPRESA EXEMPLO', Contribuinte = '5000000001', Sede = 'Luanda', Gerente = 'Gerente', Endereco = 'Rua 1', Email = 'geral@exemplo.example', " &
            "Site = '', Telefone1 = '900000000', Telefone2 = '', Provincia = 'Luanda', NumeroINSS = '', EnderecoDoFacebook = '';" & vbLf &
            "INSERT INTO Tb00Utilizadores (NomeDeUsuario, NomeCompleto, Genero, EmailDoUsuario, TelefoneDoUsuario) VALUES ('ana', 'Ana Exemplo', 'F', '', '');")

        Dim Empresa As New Torvalor.ACCESS.DadosDaEmpresa(St, "ana")

        Assert.Equal("NIF: 5000000001" & vbNewLine & "ENDEREÇO: Rua 1" & vbNewLine & "Luanda - Angola" & vbNewLine &
                     "TELEFONE: 900000000" & vbNewLine & "EMAIL: geral@exemplo.example", Empresa.CabecalhoDaEmpresa)
        Assert.Equal("Ana Exemplo", Empresa.NomeFuncionarioLogado)
        Assert.Equal("F", Empresa.GeneroFuncioarioLogado)
    End Sub
End Class
