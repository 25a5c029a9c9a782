Imports MySql.Data.MySqlClient


''' <summary>
''' Each instance carries one licence row joined with its module's names. The MySQL lookups open a
''' connection from ConectorAccess or Conector, run one parameterised statement and close it.
''' LISTAR_POR_NIF builds its list by calling BUSCAR_UMA_LICENCA_POR_CODIGO_LICENCA once per
''' matching code.
''' </summary>
Public Class LicencaDoAplicativo


    ''' <summary>
    ''' Numeric and flag columns are kept as text, because the lookup stores each column's ToString;
    ''' a stored count of 3 arrives as "3" and a NULL arrives as "".
    ''' </summary>
    Public Property CodigoLicenca As String
    Public Property CodigoModulo As String
    Public Property NomeDoModulo As String
    Public Property ApelidoDoModulo As String
    Public Property Telefone As String
    Public Property Email As String
    Public Property EstadoDaLicenca As String
    Public Property Username As String
    Public Property CodigoVerificacao As String
    Public Property TempoEmDias As String
    Public Property MaquimasMaximo As String
    Public Property MaquinasActivas As String
    Public Property SerialDaLicenca As String
    Public Property FoiActivada As String
    ''' <summary>
    ''' Only these two properties are Date. They are set by converting column text back to a date,
    ''' so a NULL column, which yields "", cannot be converted and the lookup raises an exception.
    ''' </summary>
    Public Property DataRegisto As Date
    Public Property DataActivacao As Date
    Public Property NifDoCliente As String
    Public Property ApleidoDoCliente As String
    Public Property DataCompleta As String
    Public Property CopdigoFacturaSIGE As String
    Public Property CodigoFacturaAGT As String
    Public Property CodigoDetalheVenda As String
    Public Property CodigoCliente As String
    Public Property EnderecoMac As String
    Public Property UsernameAprovador As String
    Public Property AnoDaLicenca As String
    Public Property TrimestreDaLicenca As String
    Public Property SemestreDaLicenca As String
    Public Property MesDaLicenca As String
    Public Property xxxx As String

    ''' <summary>
    ''' Returns one licence joined to its module by CodigoModulo. When no row matches, a message box
    ''' names the code and a new, empty instance is still returned, so callers cannot detect "not
    ''' found" by checking for Nothing.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_LICENCA_POR_CODIGO_LICENCA(ByVal IdLicenca50 As String) As LicencaDoAplicativo

        Dim StringDeConexaoGeralMySql100 As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO
        Dim Conexao As New MySqlConnection(StringDeConexaoGeralMySql100)
        Conexao.Open()

        ' Every chunk except the last ends with a comma, so plain concatenation yields a valid
        ' select list; a new chunk must follow that pattern or the SQL breaks.
        Dim Colunas1 As String = "tb00licencas.NomeDeUsuarioNasLicencas, tb00licencas.CodigoModuloNasLicencas,"
        Dim Colunas2 As String = "tb00licencas.CodigoVendaNasLicencas, tb00licencas.CodigoDetalheDaVendaNasLicencas,"
        Dim Colunas3 As String = "tb00licencas.CodigoClienteNasLicencas, tb00licencas.EnderecoMacDaLicenca,"
        Dim Colunas4 As String = "tb00licencas.CodigoLicenca, tb00licencas.SerialDaLicenca,"
        Dim Colunas5 As String = "tb00licencas.CodigoDeVerificacao, tb00licencas.TempoEmDias,"
        Dim Colunas6 As String = "tb00licencas.NumeroMaquinasMaximo, tb00licencas.NumeroMaquinasActivas,"
        Dim Colunas7 As String = "tb00licencas.DataRegistoDaLicenca, tb00licencas.DataActivacao,"
        Dim Colunas8 As String = "tb00licencas.NifDoClienteNasLicencas, tb00licencas.TelefoneDoClienteNasLicencas,"
        Dim Colunas9 As String = "tb00licencas.EmailDoClienteNasLicencas, tb00licencas.CodigoFacturaAgtNasLicencas,"
        Dim Colunas10 As String = "tb00licencas.LicencaActivada, tb00licencas.DataCompletaDeActivacao,"
        Dim Colunas11 As String = "tb00licencas.ApelidoDaEmpresa, tb00licencas.NomeDeUsuarioNaLicencaAprovador,"
        Dim Colunas12 As String = "tb00licencas.EstadoDaLicenca, tb00licencas.EstatisticaAnoDaLicenca,"
        Dim Colunas13 As String = "tb00licencas.EstatisticaSemestreDaLicenca, tb00licencas.EstatisticaTrimestreDaLicenca,"
        Dim Colunas14 As String = "tb00licencas.EstatisticaMesDaLicenca,"
        Dim Colunas15 As String = "tb00modulosdojalnevan.DesignacaoDoAplicativo, tb00modulosdojalnevan.ApelidoDoAplicativo"

        Dim Colunas0 As String = Colunas1 & Colunas2 & Colunas3 & Colunas4 & Colunas5 & Colunas6 & Colunas7 & Colunas8 & Colunas9 & Colunas10 & Colunas11 & Colunas12 & Colunas13 & Colunas14 & Colunas15
        Dim Tabelas0 As String
        ' The inner join drops licences whose module code has no row in tb00modulosdojalnevan, so
        ' such a licence is reported as not found.
        Tabelas0 = "tb00licencas INNER JOIN tb00modulosdojalnevan ON tb00modulosdojalnevan.CodigoModulo = tb00licencas.CodigoModuloNasLicencas"

        Dim Condicao As String = " WHERE tb00licencas.CodigoLicenca = @CodigoLicenca"

        Dim cmd1 As String = "SELECT " & Colunas0 & " FROM " & Tabelas0 & Condicao & ""
        Dim Comd1 As New MySqlCommand(cmd1, Conexao)
        ' A Nothing code is sent as "", which matches only a licence whose code is the empty
        ' string.
        Comd1.Parameters.AddWithValue("@CodigoLicenca", If(IdLicenca50, ""))
        Dim DataRead1 As MySqlDataReader
        DataRead1 = Comd1.ExecuteReader

        Dim Licenca As New LicencaDoAplicativo

        If DataRead1.HasRows = True Then

            ' Every row overwrites the same instance, so if several rows share the code, the
            ' values of the last row read are the ones returned.
            While DataRead1.Read = True
                Licenca.Username = DataRead1("NomeDeUsuarioNasLicencas").ToString
                Licenca.CodigoModulo = DataRead1("CodigoModuloNasLicencas").ToString
                Licenca.CopdigoFacturaSIGE = DataRead1("CodigoVendaNasLicencas").ToString
                Licenca.CodigoDetalheVenda = DataRead1("CodigoDetalheDaVendaNasLicencas").ToString
                Licenca.CodigoCliente = DataRead1("CodigoClienteNasLicencas").ToString
                Licenca.EnderecoMac = DataRead1("EnderecoMacDaLicenca").ToString
                Licenca.CodigoLicenca = DataRead1("CodigoLicenca").ToString
                Licenca.SerialDaLicenca = DataRead1("SerialDaLicenca").ToString
                Licenca.CodigoVerificacao = DataRead1("CodigoDeVerificacao").ToString
                Licenca.TempoEmDias = DataRead1("TempoEmDias").ToString
                Licenca.MaquimasMaximo = DataRead1("NumeroMaquinasMaximo").ToString
                Licenca.MaquinasActivas = DataRead1("NumeroMaquinasActivas").ToString
                ' The text from ToString is converted implicitly back to Date using the current
                ' culture, so the value round-trips only when that culture can parse its own
                ' output.
                Licenca.DataRegisto = DataRead1("DataRegistoDaLicenca").ToString
                Licenca.DataActivacao = DataRead1("DataActivacao").ToString
                Licenca.NifDoCliente = DataRead1("NifDoClienteNasLicencas").ToString
                Licenca.Telefone = DataRead1("TelefoneDoClienteNasLicencas").ToString
                Licenca.Email = DataRead1("EmailDoClienteNasLicencas").ToString
                Licenca.CodigoFacturaAGT = DataRead1("CodigoFacturaAgtNasLicencas").ToString
                Licenca.FoiActivada = DataRead1("LicencaActivada").ToString
                Licenca.DataCompleta = DataRead1("DataCompletaDeActivacao").ToString
                Licenca.ApleidoDoCliente = DataRead1("ApelidoDaEmpresa").ToString
                Licenca.UsernameAprovador = DataRead1("NomeDeUsuarioNaLicencaAprovador").ToString
                Licenca.EstadoDaLicenca = DataRead1("EstadoDaLicenca").ToString

                Licenca.AnoDaLicenca = DataRead1("EstatisticaAnoDaLicenca").ToString
                Licenca.SemestreDaLicenca = DataRead1("EstatisticaSemestreDaLicenca").ToString
                Licenca.TrimestreDaLicenca = DataRead1("EstatisticaTrimestreDaLicenca").ToString
                Licenca.MesDaLicenca = DataRead1("EstatisticaMesDaLicenca").ToString

                Licenca.NomeDoModulo = DataRead1("DesignacaoDoAplicativo").ToString
                Licenca.ApelidoDoModulo = DataRead1("ApelidoDoAplicativo").ToString

            End While

        Else
            MessageBox.Show("Nenhuma licença com este codigo foi encontrada.  côdigo:  " & IdLicenca50)
        End If

        Conexao.Close()
        Return Licenca
    End Function


    ''' <summary>
    ''' Lists full licence records for a client by matching the argument against either the NIF
    ''' column or the client code column. For example, "123" returns licences whose NIF is "123" and
    ''' also those whose client code is "123".
    ''' </summary>
    Public Shared Function LISTAR_POR_NIF(ByVal NifOuIdCliente50 As String) As List(Of LicencaDoAplicativo)
        Dim StringDeConexaoGeralMySql100 As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO
        Dim Conexao As New MySqlConnection(StringDeConexaoGeralMySql100)
        Conexao.Open()

        Dim ListaDeLicencas50 As New List(Of LicencaDoAplicativo)
        Dim Condicao As String = " WHERE NifDoClienteNasLicencas = @NifOuIdCliente OR CodigoClienteNasLicencas = @NifOuIdCliente"

        Dim cmd1 As String = "SELECT CodigoLicenca FROM tb00licencas" & Condicao & ""
        Dim Comd1 As New MySqlCommand(cmd1, Conexao)
        Comd1.Parameters.AddWithValue("@NifOuIdCliente", If(NifOuIdCliente50, ""))
        Dim DataRead1 As MySqlDataReader
        DataRead1 = Comd1.ExecuteReader

        Dim NovaLicenca As New LicencaDoAplicativo
        Dim CodigoDaLicencaAregistrar As String

        ' While this reader stays open, each row triggers a lookup that opens its own connection.
        ' One query runs plus one per licence, so ten matches mean eleven queries.
        While DataRead1.Read = True

            'Preenchendo uma nova linha
            CodigoDaLicencaAregistrar = DataRead1("CodigoLicenca").ToString
            NovaLicenca = New LicencaDoAplicativo
            ' Replaces the instance created before the loop. If the join finds nothing for this
            ' code, the lookup shows its message and an empty instance is still added.
            NovaLicenca = LicencaDoAplicativo.BUSCAR_UMA_LICENCA_POR_CODIGO_LICENCA(CodigoDaLicencaAregistrar)

            'Adicionando na lista
            ListaDeLicencas50.Add(NovaLicenca)

        End While
        DataRead1.Close()

        Conexao.Close()

        ' The list follows the database's row order, since the query has no ORDER BY; no matches
        ' give an empty list, not Nothing.
        Return ListaDeLicencas50
    End Function

    Public Shared Function LISTAR_TUDO() As List(Of LicencaDoAplicativo)


    End Function

    Public Shared Function LISTAR_POR_NIF_OU_NOME_APROXIMADO(ByVal NifOuApelido50 As String) As List(Of LicencaDoAplicativo)


    End Function

    'Licença Nao Criptografada
    Public Shared Function CRIAR_LICENCA_NAO_CRIPTOGRAFADA(
ByVal NIF50 As String,
ByVal FacturaAGT50 As String,
ByVal IdLicenca50 As String,
ByVal IdValidacao80 As String,
ByVal IdModulo50 As String,
ByVal Dias50 As String,
ByVal Maquinas50 As String,
ByVal Username50 As String,
ByVal DataRegisto50 As Date,
ByVal Mascara50 As String) As String
        ' Builds the plain licence text by joining ten fields with "@" in a fixed order: NIF, AGT
        ' invoice, licence code, validation code, module, days, machines, user, registration date
        ' and mask, e.g. "500@FT1@LC01@000123@M1@365@2@user1@<date>@m". An "@" inside a field
        ' cannot be told apart from a separator, and a Nothing field adds empty text but keeps its
        ' separator.
        Dim RetornoDaFuncao As String = ""

        Dim Parte1 As String = NIF50 & "@" & FacturaAGT50 & "@" & IdLicenca50 & "@"
        Dim Parte2 As String = IdValidacao80 & "@" & IdModulo50 & "@" & Dias50 & "@"
        Dim Parte3 As String = Maquinas50 & "@" & Username50 & "@"
        ' String.Concat takes the Date as an object and uses its ToString, so the date is written
        ' in the current culture's general format, time included, not as yyyy-MM-dd.
        Dim Parte4 As String = String.Concat(DataRegisto50, "@", Mascara50)

        Dim LicencaNaocriptografada As String = Parte1 & Parte2 & Parte3 & Parte4

        RetornoDaFuncao = LicencaNaocriptografada

        Return RetornoDaFuncao
    End Function

    'NOVA VERSÂO
    Public Shared Function ADICIONAR(ByVal ChavePublica50 As String,
                                     ByVal NIF50 As String,
                                     ByVal FacturaAGT50 As String,
                                     ByVal IdModulo50 As String,
                                     ByVal TempoDaLicenca50 As String,
                                     ByVal Maquinas50 As String,
                                     ByVal Username50 As String,
                                     ByVal Telefone50 As String,
                                     ByVal EmailDoCliente50 As String,
                                     ByVal ApelidoCliente50 As String) As String

        ' Creates and stores a licence. It takes the next numbering, derives the "LC" code, draws
        ' a random serial, builds the plain text, encrypts it with the supplied public key and
        ' inserts into tblicencas. The steps must stay in this order because the code and serial
        ' feed both the encrypted text and the insert.
        Dim StringDeConexaoGeralMySql100 As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(StringDeConexaoGeralMySql100)
        Conexao.Open()

        Dim DateAndTimeNow As Date = Now.Date
        Dim Analisado As Double = 0.0

        Dim NumeracaoNovaTabela As Integer
        Dim NumeracaoNovaTabelaFrm As String

        Dim CodigoDaLicencaAgerar As String
        Dim EmailAregistrar As String = EmailDoCliente50
        Dim CodigoSainteseDaLicenca As Integer
        Dim SerialDaLicencaAgerar As String

        Dim DataRegistoDaLicenca As String
        ' Passed only as the mask, the last field of the plain licence text; no column stores it.
        Dim Quarentena As String = "xxxxxxx"
        Dim EstadoDaLicenca As String = "Normal"
        Dim Activada As String = "Não"
        Dim DataCompletaActivacao As String

        'Buscando a nova numeração
        NumeracaoNovaTabela = BuscasMySql.BUSCAR_NOVA_NUMERACAO("tblicencas", "Numeracao")
        ' The helper is asked for a 16-character form of the numbering, and the code is "LC"
        ' followed by that text; the unformatted integer is what goes into Numeracao.
        NumeracaoNovaTabelaFrm = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NumeracaoNovaTabela, 16)

        'Gerando No código da licença
        CodigoDaLicencaAgerar = "LC" & NumeracaoNovaTabelaFrm
        'Gerando O serial
        CodigoSainteseDaLicenca = Torvalor.Numeros.GERAR_NUMERO_ALEATORIO(0, 999998)
        ' The random value lies between 0 and 999998, which fits in the six characters requested.
        SerialDaLicencaAgerar = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(CodigoSainteseDaLicenca, 6)
        'Registo da licença
        DataRegistoDaLicenca = DateAndTimeNow.ToString("yyyy-MM-dd")
        DataCompletaActivacao = Torvalor.Converter.FORMATAR_DATA_AAAA_MM_DD(CDate(DataRegistoDaLicenca))

        'Gerando a licença não criptografada
        Dim LicencaNaoCriptografada As String = CRIAR_LICENCA_NAO_CRIPTOGRAFADA(NIF50:=NIF50, FacturaAGT50:=FacturaAGT50, IdLicenca50:=CodigoDaLicencaAgerar, IdValidacao80:=SerialDaLicencaAgerar, IdModulo50:=IdModulo50, Dias50:=TempoDaLicenca50, Maquinas50:=Maquinas50, Username50:=Username50, DataRegisto50:=CDate(DataRegistoDaLicenca), Mascara50:=Quarentena)
        'Licença criptogrfada
        Dim LicencaDoCliente As String = AssinaturaDIgital.ENCRIPTAR_COM_CHAVE_PUBLICA(LicencaNaoCriptografada, ChavePublica50)

        'Query para registar na nova tabela
        Dim Colunas1 As String = "Numeracao, NomeDeUsuarioNaLicenca, CodigoModuloNaLicenca, CodigoLicenca,"
        Dim Colunas2 As String = "SerialDaLicenca, CodigoDeVerificacao, TempoEmDias, NumeroMaquinasMaximo,"
        Dim Colunas3 As String = "NumeroMaquinasActivas, Estado, DataRegisto, DataActivacao,"
        Dim Colunas3B As String = "NifDoCliente, TelefoneDoCliente, EmailDoCliente, CodigoFacturaJalnevan,"
        Dim Colunas3C As String = "CodigoFacturaAGT, LicencaActivada,"
        Dim Colunas4 As String = "DataCompletaDeActivacao, ApelidoDaEmpresa"

        ' The twenty columns and twenty placeholders pair by position, not by name:
        ' SerialDaLicenca receives the encrypted licence text, CodigoDeVerificacao the six-digit
        ' serial, and NumeroMaquinasActivas the 0.0 held in Analisado. Adding a column means
        ' adding its placeholder at the same position.
        Dim Colunas0 As String = Colunas1 & Colunas2 & Colunas3 & Colunas3B & Colunas3C & Colunas4

        Dim Values1 As String = "@Numeracao, @Username, @IdModulo, @CodigoLicenca,"
        Dim Values2 As String = "@LicencaDoCliente, @Serial, @TempoEmDias, @Maquinas,"
        Dim Values3 As String = "@Analisado, @Estado, @DataRegisto, @DataActivacao,"
        Dim Values3B As String = "@Nif, @Telefone, @Email, @FacturaJalnevan,"
        Dim Values3C As String = "@FacturaAGT, @Activada,"
        Dim Values4 As String = "@DataCompleta, @Apelido"

        Dim Values0 As String = Values1 & Values2 & Values3 & Values3B & Values3C & Values4
        Dim cmd1 As String = "INSERT INTO tblicencas (" & Colunas0 & ") VALUES (" & Values0 & ")"
        Dim Comd1 As New MySqlCommand(cmd1, Conexao)
        ' Values bind to placeholders by name, so the order of these AddWithValue calls does not
        ' matter, unlike the column list.
        Comd1.Parameters.AddWithValue("@Numeracao", NumeracaoNovaTabela)
        Comd1.Parameters.AddWithValue("@Username", If(Username50, ""))
        Comd1.Parameters.AddWithValue("@IdModulo", If(IdModulo50, ""))
        Comd1.Parameters.AddWithValue("@CodigoLicenca", CodigoDaLicencaAgerar)
        Comd1.Parameters.AddWithValue("@LicencaDoCliente", If(LicencaDoCliente, ""))
        Comd1.Parameters.AddWithValue("@Serial", SerialDaLicencaAgerar)
        Comd1.Parameters.AddWithValue("@TempoEmDias", TempoDaLicenca50)
        Comd1.Parameters.AddWithValue("@Maquinas", Maquinas50)
        Comd1.Parameters.AddWithValue("@Analisado", Analisado)
        Comd1.Parameters.AddWithValue("@Estado", EstadoDaLicenca)
        ' DataRegisto and DataActivacao get the same yyyy-MM-dd text, and because Now.Date was
        ' used it holds no time.
        Comd1.Parameters.AddWithValue("@DataRegisto", DataRegistoDaLicenca)
        Comd1.Parameters.AddWithValue("@DataActivacao", DataRegistoDaLicenca)
        Comd1.Parameters.AddWithValue("@Nif", If(NIF50, ""))
        Comd1.Parameters.AddWithValue("@Telefone", If(Telefone50, ""))
        Comd1.Parameters.AddWithValue("@Email", If(EmailAregistrar, ""))
        ' Both invoice columns, CodigoFacturaJalnevan and CodigoFacturaAGT, receive the same
        ' FacturaAGT50 value.
        Comd1.Parameters.AddWithValue("@FacturaJalnevan", If(FacturaAGT50, ""))
        Comd1.Parameters.AddWithValue("@FacturaAGT", If(FacturaAGT50, ""))
        Comd1.Parameters.AddWithValue("@Activada", Activada)
        Comd1.Parameters.AddWithValue("@DataCompleta", If(DataCompletaActivacao, ""))
        Comd1.Parameters.AddWithValue("@Apelido", If(ApelidoCliente50, ""))
        Dim Resultado As Integer
        Resultado = Comd1.ExecuteNonQuery

        Dim RetornoDaFuncao As String = "Vazio"
        If Resultado > 0 Then
            RetornoDaFuncao = CodigoDaLicencaAgerar
        Else
            RetornoDaFuncao = "Vazio"
            MessageBox.Show("Não inserido!")
        End If
        ' In both branches the value returned is the six-digit serial generated above.
        Return SerialDaLicencaAgerar
    End Function


    ''' <summary>
    ''' Returns True when at least one row of tbutilizadores has exactly this user name and password
    ''' as stored; a Nothing argument is sent as "".
    ''' </summary>
    Public Shared Function ESTE_USUARIO_EXISTE(ByVal User50 As String, ByVal Senha50 As String) As Boolean
        Dim StringDeConexaoGeralMySql100 As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(StringDeConexaoGeralMySql100)
        Conexao.Open()


        Dim Colunas As String = "COUNT(NomeDeUsuario) AS TotalFuncionarios"
        Dim Tabelas As String = "tbutilizadores"
        Dim Condicao As String = " WHERE NomeDeUsuario = @User AND SenhaDoUsuario = @Senha"

        Dim cmd1 As String = "SELECT " & Colunas & " FROM " & Tabelas & Condicao & ""
        Dim Comd1 As New MySqlCommand(cmd1, Conexao)
        Comd1.Parameters.AddWithValue("@User", If(User50, ""))
        Comd1.Parameters.AddWithValue("@Senha", If(Senha50, ""))

        ' COUNT always yields one row, so ExecuteScalar returns a number, zero when nothing
        ' matches, and the conversion never meets DBNull.
        Dim ResultdoCont As Integer = Convert.ToInt32(Comd1.ExecuteScalar)

        Dim retornoDaFuncao As Boolean = False
        If ResultdoCont > 0 Then
            retornoDaFuncao = True
        Else
            retornoDaFuncao = False
        End If

        Conexao.Close()
        Return retornoDaFuncao
    End Function

    ''' <summary>
    ''' Returns the code of one licence for the given NIF and module whose LicencaActivada is 0, or
    ''' the text "Vazio" when there is none. Callers must test for "Vazio", not for Nothing or "".
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DA_LICENCA_POR_MODULO_E_NIF(ByVal NifDoCliente50 As String,
                                                    ByVal IdModulo50 As String) As String
        Dim StringDeConexao As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(StringDeConexao)
        Conexao.Open()

        'Testando se tem uma logada
        Dim Colunas As String = "CodigoLicenca"
        Dim Tabelas As String = "tb00licencas"
        ' Both conditions must hold, so a licence found only by its client code is not returned
        ' here.
        Dim Condicao As String = " WHERE NifDoClienteNasLicencas = @Nif AND CodigoModuloNasLicencas = @IdModulo"
        Dim Condicao2 As String = " AND LicencaActivada = 0"
        Dim Condicao3 As String = Condicao & Condicao2
        ' With no ORDER BY, LIMIT 1 returns whichever matching row the database reads first, so
        ' the code returned when several licences match is not fixed.
        Dim cmd As String = "SELECT " & Colunas & " FROM " & Tabelas & Condicao3 & " LIMIT 1"

        Dim Comd As New MySqlCommand(cmd, Conexao)
        Comd.Parameters.AddWithValue("@Nif", If(NifDoCliente50, ""))
        Comd.Parameters.AddWithValue("@IdModulo", If(IdModulo50, ""))
        Dim ReadRes = Comd.ExecuteScalar
        'License falida
        Dim LicencaFalida As String = "Vazio"
        ' ExecuteScalar gives Nothing when no row matches and DBNull when the column is NULL; both
        ' cases leave the "Vazio" default.
        If ReadRes IsNot Nothing AndAlso Not ReadRes Is DBNull.Value Then
            LicencaFalida = ReadRes.ToString
        End If
        Conexao.Close()
        Return LicencaFalida
    End Function


    ''' <summary>
    ''' Counts instead of fetching: returns True when at least one licence with this NIF, this
    ''' module and LicencaActivada 0 has a non-NULL code, because COUNT(column) skips NULLs.
    ''' </summary>
    Public Shared Function EXISTE_UMA_LICENCA_DESTE_NIF_E_DESTE_MODULO(ByVal NifDoCliente50 As String,
                                                    ByVal IdModulo50 As String) As Boolean
        Dim StringDeConexao As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(StringDeConexao)
        Conexao.Open()

        'Testando se tem uma logada
        Dim Colunas As String = "COUNT(CodigoLicenca) AS TotalFuncionarios"
        Dim Tabelas As String = "tb00licencas"
        Dim Condicao As String = " WHERE NifDoClienteNasLicencas = @Nif AND CodigoModuloNasLicencas = @IdModulo"
        Dim Condicao2 As String = " AND LicencaActivada = 0"
        Dim Condicao3 As String = Condicao & Condicao2
        Dim cmd As String = "SELECT " & Colunas & " FROM " & Tabelas & Condicao3

        Dim Comd As New MySqlCommand(cmd, Conexao)
        Comd.Parameters.AddWithValue("@Nif", If(NifDoCliente50, ""))
        Comd.Parameters.AddWithValue("@IdModulo", If(IdModulo50, ""))
        Dim ResultdoCont As Integer = Convert.ToInt32(Comd.ExecuteScalar)

        Dim RetornoDaFuncao As Boolean = False
        If ResultdoCont > 0 Then
            RetornoDaFuncao = True
        Else
            RetornoDaFuncao = False
        End If
        Conexao.Close()
        Return RetornoDaFuncao
    End Function

    ''' <summary>
    ''' Returns True when the client, found by NIF or by client code, has at least one licence with
    ''' LicencaActivada 0.
    ''' </summary>
    Public Shared Function ESTA_EMPRESA_TEM_LICENCAS_VALIDAS(ByVal Contribuinte50 As String) As Boolean
        Dim StringDeConexao As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(StringDeConexao)
        Conexao.Open()

        'Testando se tem uma logada
        Dim Colunas As String = "COUNT(CodigoLicenca) AS TotalLicencas"
        Dim Tabelas As String = "tb00licencas"
        ' The parentheses make the LicencaActivada filter apply to both alternatives; without
        ' them, a NIF match alone would count whatever its activation value.
        Dim Condicao As String = " WHERE (NifDoClienteNasLicencas = @Contribuinte OR CodigoClienteNasLicencas = @Contribuinte) AND LicencaActivada = 0"
        Dim cmd As String = "SELECT " & Colunas & " FROM " & Tabelas & Condicao

        Dim Comd As New MySqlCommand(cmd, Conexao)
        Comd.Parameters.AddWithValue("@Contribuinte", If(Contribuinte50, ""))
        Dim ResultdoCont As Integer = Convert.ToInt32(Comd.ExecuteScalar)

        Dim RetornoDaFuncao As Boolean = False
        If ResultdoCont > 0 Then
            RetornoDaFuncao = True
        Else
            RetornoDaFuncao = False
        End If
        Conexao.Close()
        Return RetornoDaFuncao
    End Function

    ''' <summary>
    ''' Writes the MAC address into the local OleDb configuration table, in the row named MacEdress,
    ''' using the connection string passed in. It returns True when at least one row was updated; if
    ''' that row is missing, nothing is inserted and the result is False.
    ''' </summary>
    Public Shared Function ACTUALIZAR_ENDERECO_MAC(ByVal String_de_conexao_local50 As String, ByVal EnderecoMAC50 As String) As Boolean
        '▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀
        Dim ConexaoLocal50 As New OleDb.OleDbConnection
        Dim ComandoLocal50 As New OleDb.OleDbCommand
        'Abrindo a porta de entrada do massanganado'
        ConexaoLocal50.ConnectionString = String_de_conexao_local50
        ConexaoLocal50.Open()
        Dim leitorDados50 As OleDb.OleDbDataReader
        Dim Condicao As String = " WHERE Nome = 'MacEdress'"
        Dim Cmd As String = "UPDATE tbConfVariaveisstring Set Valor = ?" & Condicao & ""
        'Criando a query'
        ComandoLocal50.CommandText = Cmd
        ComandoLocal50.CommandType = CommandType.Text
        ComandoLocal50.Connection = ConexaoLocal50
        ' OleDb binds "?" placeholders by position, so the name "@Valor" is ignored and the single
        ' parameter fills the only "?".
        ComandoLocal50.Parameters.AddWithValue("@Valor", If(EnderecoMAC50, ""))
        ' The UPDATE runs through ExecuteReader, and RecordsAffected on that reader supplies the
        ' changed-row count used below.
        leitorDados50 = ComandoLocal50.ExecuteReader
        Dim linhas50 As Integer
        linhas50 = leitorDados50.RecordsAffected
        '▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀
        ConexaoLocal50.Close()
        '▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀
        If linhas50 >= 1 Then
            Return True
        Else
            Return False
        End If
        '▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀.▄▄ ॐ ▄▄.▀▀ ॐ ▀▀
    End Function

End Class
