Imports System.IO

' A company's jalnevan database made from the shipped schema, with its parameters row, the
' administrator and his category, and the program's session pointed at it.
Public Module BaseDaEmpresa
    Public Const DADOS As String =
        "INSERT INTO tb00ParametrosEmpresa (Designacao, Contribuinte, Sede, Gerente, Endereco, Email, Site, Telefone1, Telefone2, Provincia, NumeroINSS, EnderecoDoFacebook, Actividade, ComentarioRodapeDaFactura, Tipo, Tamanho, CapitalSocial) " &
        "VALUES ('Loja Teste', '5000000000', 'Luanda Sede', 'Ana Gerente', 'Rua 1', 'loja@teste.ao', 'Vazio', '923000000', '923000001', 'Luanda', '12345', 'Vazio', 'Comercio', 'Vazio', 'Comercio geral', 'Micro', '100000');" & vbLf &
        "INSERT INTO Tb00TiposDeUtilizadores (CodigoModulo, CodigoTipoUtilizador, Designacao, Excluido, ListaDePrivilegios, Numeracao) VALUES ('VD', 'ADMIN', 'Administrador', 0, '', 1);" & vbLf &
        "INSERT INTO Tb00Utilizadores (CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero, Conectado, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate, EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto, Excluido) " &
        "VALUES ('ADMIN', 'admin', '123', 'Administrador Geral', 'M', 0, 'Normal', datetime('now', 'localtime'), 4, datetime('now', 'localtime'), 'admin@teste.ao', '923000000', 'admin', 'Sr', 'Vazio', 0);" & vbLf &
        "INSERT INTO tb100ActEncoAGT (CodigoDaActividadeEconomica, Designacao, Excluido) VALUES ('47420', 'Comercio', 0);" & vbLf &
        "INSERT INTO tbConfVariaveisstring (Grupo, Nome, Valor) VALUES ('EMPRESA', 'EMPRESA_CAE', '47420'), ('EMPRESA', 'EMPRESA_CodigoDoPais', 'AO'), " &
        "('EMPRESA', 'EMPRESA_RegimeDoIVA', 'Regime Geral'), ('EMPRESA', 'EMPRESA_CodigoDaMoeda', 'AOA'), ('EMPRESA', 'EMPRESA_SistemaContabilistico', 'F'), " &
        "('EMPRESA', 'EMPRESA_IdentificacaoDoEstabelecimento', 'Geral'), ('EMPRESA', 'EMPRESA_RegistoComercial', 'Vazio'), ('EMPRESA', 'EMPRESA_DesignacaoComercial', 'Vazio'), " &
        "('EMPRESA', 'EMPRESA_EnderecoDetalhado', 'Vazio'), ('EMPRESA', 'EMPRESA_NomeDaCidade', 'Vazio'), ('EMPRESA', 'EMPRESA_NumeroFax', 'Vazio'), " &
        "('EMPRESA', 'EMPRESA_NumeroDaPorta', 'Vazio'), ('EMPRESA', 'EMPRESA_NomeDaRua', 'Vazio'), ('EMPRESA', 'EMPRESA_CodigoPostal', 'Vazio'), ('EMPRESA', 'EMPRESA_TelefoneDaEmpresa3', 'Vazio');"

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
