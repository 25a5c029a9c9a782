Imports Eldatix
Imports System.Data.OleDb

''' <summary>
''' Holds one bank's fields and also the data access for tb12Bancos. Every method opens and closes
''' its own OleDbConnection, so an instance keeps no connection open between calls.
''' </summary>
Public Class Banco

    Property Numeracao As Integer
    Property Codigo_Categoria As String
    Property Designacao As String
    Property Abreviatura As String

    ''' <summary>
    ''' Set once by the constructor. All queries in this class use this string; nothing changes it
    ''' afterwards.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(ByVal String_de_conexao_local50 As String)
        '
        'Construtor da classe tem de possuir um variável 
        ' String_de_conexao_local50 para iniciar a classe com os dados de conexão
        '

        String_de_conexao_local80 = String_de_conexao_local50

    End Sub



    Function ADICIONAR(ByVal Designacao50 As String, ByVal Abreviatura50 As String) As String
        '
        ' Note-se que o Codigo_Banco é um campo gerado automaticamente pela aplicação
        ' pelo que não carece de ser introduzido pelo utilizador
        '
        ' Função ADICIONAR(String, String) As String
        ' retorna o valor do Codigo_Banco adicionado
        '

        Dim Numeraca_nova As Integer
        Numeraca_nova = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb12Bancos", "Numeracao")
        Dim Codigo_do_banco As String
        ' The code is "b0" followed by the new number with no padding. For example, 7 gives "b07"
        ' and 12 gives "b012".
        Codigo_do_banco = "b0" & Numeraca_nova
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        ' Conectar à base de dados
        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()
        '
        ' Proceder com a inserção e DEVOLVER o Codigo_Banco inserido
        '

        Dim Campos_a_inserir_local As String
        ' The column order here must match the values below. Numeracao and the code are
        ' concatenated as literals, and only Designacao and Abreviatura are bound through the two
        ' ? markers.
        Campos_a_inserir_local = "Numeracao, CodigoDoBanco, Designacao, Abreviatura"

        Dim Valores_a_inserir_local00 As String
        Dim Valores_a_inserir_local01 As String
        Dim Valores_a_inserir_local As String

        Valores_a_inserir_local00 = Numeraca_nova & ", '" & Codigo_do_banco & "', ?,"
        Valores_a_inserir_local01 = " ?"
        Valores_a_inserir_local = Valores_a_inserir_local00 & Valores_a_inserir_local01


        Dim Comando_Sql_local As String
        Comando_Sql_local = "INSERT INTO tb12Bancos (" & Campos_a_inserir_local & ") VALUES (" & Valores_a_inserir_local & ")"

        Cmd_local.CommandText = Comando_Sql_local
        ' OLE DB binds ? markers by position and ignores these parameter names, so the parameters
        ' must be added in marker order. Nothing becomes "", so a null is never bound.
        Cmd_local.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd_local.Parameters.AddWithValue("@Abreviatura", If(Abreviatura50, ""))
        Cmd_local.CommandType = CommandType.Text
        Cmd_local.Connection = Conex_local
        Leitor_local = Cmd_local.ExecuteReader

        Conex_local.Close()

        Return Codigo_do_banco

    End Function

    ''' <summary>
    ''' Changes Designacao and Abreviatura of the bank whose CodigoDoBanco matches. The code itself
    ''' is never written.
    ''' </summary>
    Function ACTUALIZAR(ByVal Codigo_Banco50 As String, ByVal Designacao50 As String, ByVal Abreviatura50 As String) As Boolean

        '
        ' Função ACTUALIZAR (String, String, String) As Boolean
        ' Que tem como objectivo actualizar os dados passados como parametro para
        ' Para o banco de dados e devolverá o valor 'True' caso a acualização tenha
        ' sido bem sucedida ou o valor 'False' caso contrário .
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()
        ' Com o campo 'Codigo_banco NÂO nunca poderá ser alterado pelo utilizador 
        ' Assim sendo este só deverão ser alterados os demais valores
        ' Note bem que os métodos ALTERAR só de ve'riam ser implementado para tabelas que
        ' possuem todos os seus dados correctamente definidos
        '

        Dim Campos_actualizar_local As String
        Campos_actualizar_local = "Designacao = ?, Abreviatura = ?"
        Dim Valor_de_busca_local As String
        Valor_de_busca_local = "?"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"
        Dim Campo_de_busca_local As String
        Campo_de_busca_local = "CodigoDoBanco"

        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        ' The WHERE does not test Excluido, so a soft-deleted bank is updated as well.
        Comando_Sql_local = "UPDATE " & Tabela_local & " SET " & Campos_actualizar_local & " WHERE " & Campo_de_busca_local & " = " & Valor_de_busca_local

        Cmd_local.CommandText = Comando_Sql_local
        ' Order is the two SET markers first, then the WHERE marker. Moving the code parameter up
        ' would bind it to Designacao.
        Cmd_local.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd_local.Parameters.AddWithValue("@Abreviatura", If(Abreviatura50, ""))
        Cmd_local.Parameters.AddWithValue("@CodigoDoBanco", If(Codigo_Banco50, ""))

        Cmd_local.CommandType = CommandType.Text
        Cmd_local.Connection = Conex_local
        Leitor_local = Cmd_local.ExecuteReader

        Dim Valor_retornado_local As Integer


        Valor_retornado_local = Leitor_local.RecordsAffected

        Conex_local.Close()

        ' True only when exactly one row changed. An unknown code gives 0 and False. Several rows
        ' with the same code give False even though all of them were updated.
        If Valor_retornado_local = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Soft delete: the row stays in the table and only Excluido is set, so existing references to
    ''' this code stay valid.
    ''' </summary>
    Function EXCLUIR(ByVal Codigo_Banco50 As String) As Boolean

        '
        ' Função EXCLUIR (String) As Boolean
        ' Que tem como objectivo Excluir um banco do banco de dados e devolverá o valor 'True' caso a exclusão teha
        ' sido bem sucedida ou o valor 'False' caso contrário .
        ' Lembre-se que o impacto dessa função no sistema podera ser alto devido que na prática só iremos omitir o banco
        ' para o utilizador final mas os dados de todas compras e vendas que estivessemo associadas este banco
        ' só ficarão inviabilizados
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()


        Dim Campos_actualizar_local As String
        ' The listings and the search by name skip these rows. The lookups of one bank by code or
        ' name do not filter on Excluido, so deleted banks still resolve there.
        Campos_actualizar_local = "Excluido = True"
        Dim Valor_de_busca_local As String
        Valor_de_busca_local = "?"
        '
        ' Ao inveis de submetermos novos valores iremos basicamente alterar o valor do campo 'Excluido' para 'True'
        ' A exclusão não acontece literalmente apenas omitiremos as relação directas com este banco 
        ' para os utilizadores finais, isto pode ser considerada
        ' uma forma segura de excluir impactando minimamente sobre o sistema
        '
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"
        Dim Campo_de_busca_local As String
        Campo_de_busca_local = "CodigoDoBanco"


        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        Comando_Sql_local = "UPDATE " & Tabela_local & " SET " & Campos_actualizar_local & " WHERE " & Campo_de_busca_local & " = " & Valor_de_busca_local

        Cmd_local.CommandText = Comando_Sql_local
        Cmd_local.Parameters.AddWithValue("@CodigoDoBanco", If(Codigo_Banco50, ""))

        Cmd_local.CommandType = CommandType.Text
        Cmd_local.Connection = Conex_local
        Leitor_local = Cmd_local.ExecuteReader

        Dim Valor_retornado_local As Integer


        Valor_retornado_local = Leitor_local.RecordsAffected

        Conex_local.Close()

        ' Same rule as ACTUALIZAR: True only for exactly one matched row.
        If Valor_retornado_local = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Looks up by code without filtering Excluido, so a deleted bank is still returned.
    ''' </summary>
    Function Busca_um_Banco(ByVal Codigo_Banco50 As String) As Banco
        '
        ' Função Busca_um_Banco (Codigo_Banco50) As Banco
        ' que tem como objectivo buscar dos bancos 
        ' aquele que o seu Codigo_Banco foi passado como parâmetro
        ' e retornará um objecto da classe Banco com todos os seus
        ' atributos correctamente preenchidos
        ' é por meio desta função que as alterações serão efectuadas
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()
        Try

        Dim Campos_retornado_local As String
        Campos_retornado_local = "CodigoDoBanco, Designacao, Abreviatura"
        Dim Valor_de_busca_local As String
        Valor_de_busca_local = "?"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"
        Dim Campo_de_busca_local As String
        Campo_de_busca_local = "CodigoDoBanco"


        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        Comando_Sql_local = "SELECT " & Campos_retornado_local & " FROM " & Tabela_local & " WHERE " & Campo_de_busca_local & " = " & Valor_de_busca_local

        ' Qual é comando SQL que o oleDbComand vai executar
        Cmd_local.CommandText = Comando_Sql_local
        Cmd_local.Parameters.AddWithValue("@CodigoDoBanco", If(Codigo_Banco50, ""))

        ' Qual é o tipo do Comando que foi passado
        Cmd_local.CommandType = CommandType.Text

        ' Qual é o nome da conexao
        Cmd_local.Connection = Conex_local


        Leitor_local = Cmd_local.ExecuteReader

        ' Preencher os atributos do Banco que vai ser devolvido
        If Not Leitor_local.Read() Then
            Return Nothing
        End If

        ' The returned object gets the same connection string, so its own methods work on the same
        ' database.
        Dim Banco_devolvido_local As New Banco(String_de_conexao_local80)
        ' Column 0 is CodigoDoBanco and is stored in Codigo_Categoria. Numeracao is not read and
        ' stays 0.
        Banco_devolvido_local.Codigo_Categoria = Leitor_local.GetString(0)
        Banco_devolvido_local.Designacao = Leitor_local.GetString(1)
        Banco_devolvido_local.Abreviatura = Leitor_local.GetString(2)

        Return Banco_devolvido_local
        Finally
            Conex_local.Close()
        End Try

    End Function

    Public Function BUSCAR_NOME_DE_UM_BANCO(ByVal Codigo_Banco50 As String) As String
        '
        ' Função BUSCAR_NOME_DE_UM_BANCO (ByVal Codigo_Banco50 As String) As String
        ' que tem como objectivo buscar o nome (Designacao) associado a um dado banco  
        '

        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()

        Dim Campos_retornado_local As String
        Campos_retornado_local = "Designacao"
        Dim Valor_de_busca_local As String
        Valor_de_busca_local = "?"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"
        Dim Campo_de_busca_local As String
        Campo_de_busca_local = "CodigoDoBanco"

        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        Comando_Sql_local = "SELECT " & Campos_retornado_local & " FROM " & Tabela_local & " WHERE " & Campo_de_busca_local & " = " & Valor_de_busca_local
        ' Qual é comando SQL que o oleDbComand vai executar
        Cmd_local.CommandText = Comando_Sql_local
        Cmd_local.Parameters.AddWithValue("@CodigoDoBanco", If(Codigo_Banco50, ""))

        ' Qual é o tipo do Comando que foi passado
        Cmd_local.CommandType = CommandType.Text

        ' Qual é o nome da conexao
        Cmd_local.Connection = Conex_local


        Leitor_local = Cmd_local.ExecuteReader

        ' Ir Buscar o valor da Designacao
        If Not Leitor_local.Read() Then
            Conex_local.Close()
            Return Nothing
        End If

        Dim Nome_Banco_encontrado_local As String
        Nome_Banco_encontrado_local = Leitor_local.GetString(0)

        Conex_local.Close()
        Return Nome_Banco_encontrado_local

    End Function

    Public Function BUSCAR_CODIGO_DE_UM_BANCO(ByVal DesignacaoCategoria50 As String) As String
        '
        ' Função BUSCAR_CODIGO_DE_UM_BANCO (ByVal DesignacaoCategoria50 As String) As String
        ' que tem como objectivo buscar o Codigo associado a um dado banco  
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()

        '
        ' O comando SQl que fara a busca sera composto grosso modo deste modo
        ' select CodigoDoBanco from tb12Bancos
        ' where Designacao = designacao
        '
        Dim Campos_retornado_local As String
        Campos_retornado_local = "CodigoDoBanco"
        Dim Valor_de_busca_local As String
        Valor_de_busca_local = "?"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"
        Dim Campo_de_busca_local As String
        ' Exact match on Designacao, including deleted banks.
        Campo_de_busca_local = "Designacao"

        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        Comando_Sql_local = "SELECT " & Campos_retornado_local & " FROM " & Tabela_local & " WHERE " & Campo_de_busca_local & " = " & Valor_de_busca_local


        ' Qual é comando SQL que o oleDbComand vai executar
        Cmd_local.CommandText = Comando_Sql_local
        Cmd_local.Parameters.AddWithValue("@Designacao", If(DesignacaoCategoria50, ""))

        ' Qual é o tipo do Comando que foi passado
        Cmd_local.CommandType = CommandType.Text

        ' Qual é o nome da conexao
        Cmd_local.Connection = Conex_local


        Leitor_local = Cmd_local.ExecuteReader

        ' Ir Buscar o valor do CodigoDoBanco
        If Not Leitor_local.Read() Then
            Conex_local.Close()
            Return Nothing
        End If

        Dim Codigo_Banco_encontrado_local As String
        Codigo_Banco_encontrado_local = Leitor_local.GetString(0)

        Conex_local.Close()
        Return Codigo_Banco_encontrado_local

    End Function


    Public Function Listar_Todos_Bancos() As List(Of BancoRESUMO)
        '
        ' Função Listar_Todos_Bancos() As List(Of BancoRESUMO)
        ' que tem como objectivo buscar dos Bancos
        ' aqueles que estão presente no banco de dados 
        ' e retornara uma lista da classe BancoRESUMO
        ' é por meio desta função que serão resgatados todos
        ' bancos existentes e que será a base para a construção do GRID dos Bancos
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()

        ' Campos a retornar

        Dim Campos_retornado_local As String
        Campos_retornado_local = "CodigoDoBanco, Designacao, Abreviatura"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"

        ' Como temos de definir a ordem de apresentação faremos uma orndem ascendente 
        ' dos Bancos pela sua designação 
        '

        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        ' Only banks not marked Excluido, in ascending order of Designacao.
        Comando_Sql_local = "SELECT " & Campos_retornado_local & " FROM " & Tabela_local & " wHERE Excluido = False" & " ORDER BY Designacao"

        ' Qual é comando SQL que o oleDbComand vai executar
        Cmd_local.CommandText = Comando_Sql_local

        ' Qual é o tipo do Comando que foi passado
        Cmd_local.CommandType = CommandType.Text

        ' Qual é o nome da conexao
        Cmd_local.Connection = Conex_local


        Leitor_local = Cmd_local.ExecuteReader

        Dim Lista_a_devolver As New List(Of BancoRESUMO)
        Dim Numeracao_local As Integer
        Numeracao_local = 1

        ' Processor de percorre e preencher o Leitor
        Dim Banco_gerado_local As BancoRESUMO

        While Leitor_local.Read()
            Banco_gerado_local = New BancoRESUMO

            ' This Numeracao is the 1-based position in this result, not the stored Numeracao
            ' column. For example, the third row listed gets 3 whatever its stored number is.
            Banco_gerado_local.Numeracao = Numeracao_local

            Banco_gerado_local.CodigoBanco = Leitor_local.GetString(0)
            Banco_gerado_local.Designacao1 = Leitor_local.GetString(1)
            Banco_gerado_local.Abreviatura = Leitor_local.GetString(2)

            Numeracao_local += 1

            Lista_a_devolver.Add(Banco_gerado_local)
        End While

        Conex_local.Close()
        Return Lista_a_devolver


    End Function
    Public Function Listar_Todos_Bnacos_Por_Nome_Aproximado(ByVal Filtro_Nome_Nome50 As String) As List(Of BancoRESUMO)
        '
        ' Função Listar_Todos_Bnacos_Por_Nome_Aproximado(ByVal Filtro_Nome_Nome50 As String) As List(Of BancoRESUMO)
        ' que tem como objectivo buscar dos Bancos
        ' aqueles cuja designação ou abreviatura contém o filtro
        ' e retornara uma lista da classe BancoRESUMO
        ' que será a base para a construção do GRID dos Bancos
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()

        ' Campos a retornar

        Dim Campos_retornado_local As String
        Campos_retornado_local = "CodigoDoBanco, Designacao, Abreviatura"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"
        Dim Campos_de_busca_local As String
        ' There are two markers, so the same pattern is added twice below, in this order.
        Campos_de_busca_local = "(" & "Designacao" & " LIKE " & "?" & " or Abreviatura LIKE " & "?" & ")" & " AND Excluido = False"

        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        ' Unlike Listar_Todos_Bancos, there is no ORDER BY, so row order is whatever the provider
        ' returns.
        Comando_Sql_local = "SELECT " & Campos_retornado_local & " FROM " & Tabela_local & " WHERE " & Campos_de_busca_local

        ' Qual é comando SQL que o oleDbComand vai executar
        Cmd_local.CommandText = Comando_Sql_local
        ' The % on both sides makes a contains match: "Cai" becomes "%Cai%". A null filter gives
        ' "%%", which matches every non-null value. A % or _ inside the filter acts as a wildcard.
        Cmd_local.Parameters.AddWithValue("@Designacao", "%" & Filtro_Nome_Nome50 & "%")
        Cmd_local.Parameters.AddWithValue("@Abreviatura", "%" & Filtro_Nome_Nome50 & "%")

        ' Qual é o tipo do Comando que foi passado
        Cmd_local.CommandType = CommandType.Text

        ' Qual é o nome da conexao
        Cmd_local.Connection = Conex_local


        Leitor_local = Cmd_local.ExecuteReader

        Dim Lista_a_devolver As New List(Of BancoRESUMO)
        Dim Numeracao_local As Integer
        Numeracao_local = 1

        ' Processor de percorre e preencher o Leitor
        Dim Banco_gerado_local As BancoRESUMO

        While Leitor_local.Read()
            Banco_gerado_local = New BancoRESUMO

            Banco_gerado_local.Numeracao = Numeracao_local

            Banco_gerado_local.CodigoBanco = Leitor_local.GetString(0)
            Banco_gerado_local.Designacao1 = Leitor_local.GetString(1)
            Banco_gerado_local.Abreviatura = Leitor_local.GetString(2)

            Numeracao_local += 1

            Lista_a_devolver.Add(Banco_gerado_local)
        End While

        Conex_local.Close()
        Return Lista_a_devolver


    End Function

    Public Function LISTAR_NOME_DE_BANCOS() As List(Of String)
        '
        ' Função LISTAR_NOME_DE_BANCOS() As List(Of String)
        ' que tem como objectivo buscar todos os nomes de banco (Designacao)
        ' retornando uma lista dos nomes de Bancos
        '

        ' Abertura da Conexão
        Dim Conex_local As New OleDbConnection
        Dim Cmd_local As New OleDbCommand
        Dim Leitor_local As OleDbDataReader

        Conex_local.ConnectionString = String_de_conexao_local80
        Conex_local.Open()

        ' Campos a retornar

        Dim Campos_retornado_local As String
        Campos_retornado_local = "Designacao"
        Dim Tabela_local As String
        Tabela_local = "tb12Bancos"

        ' Apenas os bancos não excluídos
        '
        Dim Ordem_local As String
        ' Despite the variable name, this is only a WHERE clause. With no ORDER BY, the order of
        ' names is not fixed.
        Ordem_local = " WHERE Excluido = False"

        Dim Parte1_local As String
        Parte1_local = "SELECT " & Campos_retornado_local & " FROM " & Tabela_local & (Ordem_local & "")

        ' Formulação do Comando Sql

        Dim Comando_Sql_local As String
        Comando_Sql_local = Parte1_local

        ' Qual é comando SQL que o oleDbComand vai executar
        Cmd_local.CommandText = Comando_Sql_local

        ' Qual é o tipo do Comando que foi passado
        Cmd_local.CommandType = CommandType.Text

        ' Qual é o nome da conexao
        Cmd_local.Connection = Conex_local


        Leitor_local = Cmd_local.ExecuteReader

        Dim Lista_Nome_Banco_local As New List(Of String)
        Dim Nome_Banco_em_causa_local As String


        While Leitor_local.Read()
            Nome_Banco_em_causa_local = Leitor_local.GetString(0)

            Lista_Nome_Banco_local.Add(Nome_Banco_em_causa_local)
        End While

        Conex_local.Close()
        Return Lista_Nome_Banco_local


    End Function

End Class
