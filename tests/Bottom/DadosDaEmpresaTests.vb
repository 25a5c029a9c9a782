Imports Xunit

' 015 DadosDaEmpresa: the company's header and the logged-in user (through 012
' DadosDoUtilizadorLogado) that the 013 cash and withholding reports print.
Public Class DadosDaEmpresaTests
    <Fact>
    Public Sub CabecalhoEUtilizadorDosRelatorios()
        Dim St = CRIAR_BASE_DE_DADOS(
            "INSERT INTO tb00ParametrosEmpresa (Designacao, Contribuinte, Sede, Gerente, Endereco, Email, Site, Telefone1, Telefone2, Provincia, NumeroINSS, EnderecoDoFacebook) VALUES ('EMPRESA EXEMPLO', '5000000001', 'Luanda', 'Gerente', 'Rua 1', 'geral@exemplo.example', '', '900000000', '', 'Luanda', '', '');" & vbLf &
            "INSERT INTO Tb00Utilizadores (NomeDeUsuario, NomeCompleto, Genero, EmailDoUsuario, TelefoneDoUsuario) VALUES ('ana', 'Ana Exemplo', 'F', '', '');")

        Dim Empresa As New Torvalor.ACCESS.DadosDaEmpresa(St, "ana")

        Assert.Equal("NIF: 5000000001" & vbNewLine & "ENDEREÇO: Rua 1" & vbNewLine & "Luanda - Angola" & vbNewLine &
                     "TELEFONE: 900000000" & vbNewLine & "EMAIL: geral@exemplo.example", Empresa.CabecalhoDaEmpresa)
        Assert.Equal("Ana Exemplo", Empresa.NomeFuncionarioLogado)
        Assert.Equal("F", Empresa.GeneroFuncioarioLogado)
    End Sub
End Class
