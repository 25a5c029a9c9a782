Imports System.IO

' A company's jalnevan database made from the shipped schema and rows, with its parameters filled in,
' the administrator and his category, and the program's session pointed at it.
Public Module BaseDaEmpresa
    Public Const DADOS As String =
        "UPDATE tb00ParametrosEmpresa SET Designacao = 'Loja Teste', Contribuinte = '5000000000', Sede = 'Luanda Sede', Gerente = 'Ana Gerente', Endereco = 'Rua 1', " &
        "Email = 'loja@teste.ao', Telefone1 = '923000000', Telefone2 = '923000001', Provincia = 'Luanda', NumeroINSS = '12345', Actividade = 'Comercio', Tipo = 'Comercio geral', " &
        "Tamanho = 'Micro', CapitalSocial = '100000';" & vbLf &
        "INSERT INTO Tb00TiposDeUtilizadores (CodigoModulo, CodigoTipoUtilizador, Designacao, Excluido, ListaDePrivilegios, Numeracao) VALUES ('VD', 'ADMIN', 'Administrador', 0, '', 1);" & vbLf &
        "INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Conectado, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate, EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto, Excluido) " &
        "VALUES ('ADMIN', 'admin', '123', 'Administrador Geral', 'M', 0, 'Normal', datetime('now', 'localtime'), 4, datetime('now', 'localtime'), 'admin@teste.ao', '923000000', 'admin', 'Sr', 'Vazio', 0);"

    ''' <summary>Makes the database and points Navegacao at its folder; returns the connection string.</summary>
    Public Function ABRIR_EMPRESA() As String
        Dim StringDeConexao = BaseDeTeste.CRIAR_BASE_DE_DADOS(DADOS)
        Dim Inicio = StringDeConexao.IndexOf("Data Source='") + "Data Source='".Length
        Dim Ficheiro = StringDeConexao.Substring(Inicio, StringDeConexao.Length - Inicio - 1)
        JalviZa.Navegacao.CaminhoLocal80 = Path.GetDirectoryName(Ficheiro)
        JalviZa.Navegacao.CaminhoCompletoDoLogotipo80 = Path.Combine(Path.GetDirectoryName(Ficheiro), "Logo.png")
        Return JalviZa.Navegacao.BUSCAR_STRING_DE_CONEXAO()
    End Function
End Module
