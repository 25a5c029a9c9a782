' Maps rows of the Tb00Cidades table to Cidade objects and carries out inserts, updates, soft
' deletes, single-record lookups and listings over an OLE DB connection. An instance holds only
' the connection string given to its constructor. Every data method opens its own connection,
' builds SQL text, binds its positional "?" parameters in the order they appear in that text,
' reads the result and closes the connection. Deletion only sets Excluido to True. The listing
' methods filter on Excluido = False, while the single-record lookups and the province count do
' not. The object listings join Tb00Provincias to fill NomeProvincia and number their results 1,
' 2, 3… in NumeroOrdem.
Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Serves both as the record for one city row and as the object that reads and writes that table,
''' so each returned Cidade can run queries of its own.
''' </summary>
Public Class Cidade
    'OBJECTOS 
    Public Property NumeroOrdem As Integer
    Public Property CodigoCidade As String
    Public Property Designacao As String
    Public Property CodigoProvincia As String
    ''' <summary>
    ''' Filled only from P.Designacao through the join with Tb00Provincias; ADICIONAR and ACTUALIZA
    ''' never write it.
    ''' </summary>
    Public Property NomeProvincia As String
    Public Property EhCapital As Boolean
    ''' <summary>
    ''' Passed on to every Cidade built by the listing methods, so those objects reach the same data
    ''' source.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    'Construtor
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Inserts one city and returns its new CodigoCidade text. The number comes from
    ''' BUSCAR_NOVA_NUMERACAO for the Numeracao column of Tb00Cidades.
    ''' </summary>
    Public Function ADICIONAR(CodigoProvincia50 As String, Designacao50 As String, Capital50 As Boolean) As String
        Dim Numeracao60 As String
        Dim Numeracao30 As Integer = BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "Tb00Cidades", "Numeracao")
        ' The same number, passed through
        ' CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO with 2 as the length
        ' argument, is stored as CodigoCidade and is the value this function returns.
        Numeracao60 = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao30, 2)
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        Ligacao.Open() 'abrimos a conexao
        Dim Parametro_de_insercao, Parametros_de_insercao As String
        Parametro_de_insercao = "Numeracao, CodigoCidade, CodigoProvincia, Designacao, EhCapital"
        ' The number and the capital flag go straight into the SQL text, the flag as the word True
        ' or False from VB string concatenation. Only the province code and the designation are
        ' bound as parameters, and Numeracao60 is quoted as a text literal.
        Parametros_de_insercao = "" & "" & Numeracao30 & ", " & "'" & Numeracao60 & "'" & ", " & "?" & ", " & "?" & ", " & "" & Capital50 & ""
        Dim COMANDO_SQL As String = "INSERT INTO Tb00Cidades (" & Parametro_de_insercao & ") VALUES (" & Parametros_de_insercao & ")"
        Comando.CommandText = COMANDO_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' OLE DB matches "?" by position, not by name, so these two calls must stay in the order
        ' CodigoProvincia then Designacao, as in the column list. A Nothing argument is stored as
        ' an empty string.
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = Comando.ExecuteReader
        Ligacao.Close()
        Return Numeracao60
    End Function

    ''' <summary>
    ''' Reports whether any non-deleted city is marked as capital. The Boolean comparison is
    ''' returned through a String result, so callers receive the text "True" or "False".
    ''' </summary>
    Public Function JA_EXISTE_UMA_PROVINCIA_CAPITAL() As String
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        Ligacao.Open() 'abrimos a conexao
        ' Concatenating the Boolean values puts the literal words False and True into the SQL
        ' text.
        Dim COMANDO_SQL As String = "SELECT COUNT(CodigoCidade) FROM Tb00Cidades WHERE Excluido = " & False & " AND EhCapital = " & True & ""
        Comando.CommandText = COMANDO_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = Comando.ExecuteReader
        DADOS_VINDOS_DA_BASE_DE_DADOS.Read()
        ' COUNT yields exactly one row even when nothing matches, so one Read is enough and the
        ' value is 0 in that case.
        Dim CONTAGEM_DE_REGISTOS As Integer = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
        Ligacao.Close()
        Return CONTAGEM_DE_REGISTOS > 0
    End Function

    ''' <summary>
    ''' Rewrites the designation, province and capital flag of the row whose CodigoCidade equals
    ''' CodigoMunicipio50. It returns True only when exactly one row changed, so an unknown code
    ''' gives False, and so would a code shared by two rows.
    ''' </summary>
    Public Function ACTUALIZA(CodigoMunicipio50 As String, CodigoProvincia50 As String, Designacao50 As String, Capital50 As Boolean) As Boolean
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        Ligacao.Open() 'abrimos a conexao
        ' The placeholders appear in the order Designacao, CodigoProvincia, CodigoCidade, and the
        ' three AddWithValue calls below follow that order. The capital flag is written inline as
        ' True or False.
        Dim COMANDO_SQL As String = "UPDATE Tb00Cidades SET  Designacao = ?, " _
                        & "CodigoProvincia = ?, " _
                        & "EhCapital =" & Capital50 & " " _
                        & "WHERE CodigoCidade = ?"
        Comando.CommandText = COMANDO_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoMunicipio50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = Comando.ExecuteReader
        ' For an UPDATE run through ExecuteReader, RecordsAffected is the count of changed rows.
        Dim RegistosAlterados As Integer = DADOS_VINDOS_DA_BASE_DE_DADOS.RecordsAffected
        Ligacao.Close()


        If RegistosAlterados = 1 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Soft delete: the argument is compared with CodigoCidade and the row is only flagged with
    ''' Excluido = True, so BUSCAR and the code/name lookups still find it. It returns True only
    ''' when exactly one row was flagged.
    ''' </summary>
    Public Function EXCLUIR(CodigoProvincia50 As String) As Boolean
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        Ligacao.Open() 'abrimos a conexao
        Dim Condicao As String = " WHERE CodigoCidade = ?"
        Dim COMANDO_SQL As String = "UPDATE Tb00Cidades SET Excluido = True" & Condicao & ""
        Comando.CommandText = COMANDO_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = Comando.ExecuteReader
        Dim RegistosAlterados As Integer = DADOS_VINDOS_DA_BASE_DE_DADOS.RecordsAffected
        Ligacao.Close()


        If RegistosAlterados = 1 Then Return True Else Return False
    End Function

    Public Function LISTAR(IdProvincia50 As String) As List(Of Cidade)
        'buscar todos os municipios associados uma determnda provincia passando o codigo da provincia como paskametro
        Dim ColunasASeleccionar As String
        Dim COMANDO_SQL As String
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim condicao As String
        ' The default condition filters by province code. The check below replaces it when the
        ' caller asks for all provinces, for example "todas" becomes "TODAS" after UCase and the
        ' condition keeps only the Excluido test.
        condicao = " AND M.Excluido = " & False & " AND M.CodigoProvincia = ?"
        If UCase(IdProvincia50) = "TODOS" Or UCase(IdProvincia50) = "TODAS" Or UCase(IdProvincia50) = "VAZIO" Then condicao = " AND M.Excluido = " & False & ""
        ' The parameter is added only when the placeholder survived. Otherwise the command would
        ' carry a parameter the SQL text does not use.
        If condicao.Contains("?") Then comando.Parameters.AddWithValue("?", If(IdProvincia50, ""))
        Dim Where As String = " where M.CodigoProvincia = P.CodigoProvincia"
        ' The join condition goes first because every filter built above starts with AND. The
        ' result is " where M.CodigoProvincia = P.CodigoProvincia AND M.Excluido = False AND
        ' M.CodigoProvincia = ?".
        condicao = Where & condicao
        ColunasASeleccionar = "M.CodigoCidade, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        COMANDO_SQL = "SELECT " & ColunasASeleccionar & _
                      " FROM Tb00Cidades as M, Tb00Provincias as P" & condicao & _
                      " ORDER BY M.Designacao"
        COMANDO_SQL = COMANDO_SQL
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = comando.ExecuteReader
        Dim MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS As New List(Of Cidade)
        Dim NUMERO_DE_ORDEM As Integer = 0
        ' NUMERO_DE_ORDEM follows the row order from ORDER BY, so the first city alphabetically
        ' gets 1.
        While DADOS_VINDOS_DA_BASE_DE_DADOS.Read
            NUMERO_DE_ORDEM += 1
            Dim UM_MUNICIPIO As New Cidade(String_de_conexao_local80)
            UM_MUNICIPIO.NumeroOrdem = NUMERO_DE_ORDEM
            ' Item indexes 0 to 4 follow the column order in ColunasASeleccionar, and index 4 is
            ' the province name. Reordering those columns means changing every index here.
            UM_MUNICIPIO.CodigoCidade = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
            UM_MUNICIPIO.CodigoProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(1)
            UM_MUNICIPIO.Designacao = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(2)
            UM_MUNICIPIO.EhCapital = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(3)
            UM_MUNICIPIO.NomeProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(4)
            MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS.Add(UM_MUNICIPIO)
        End While
        ligacao.Close()
        Return MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS
    End Function

    Public Function LISTAR_MUNICIPIOS_DESTA_PROVINCIA(Codigo_da_Provincia50 As String) As List(Of Cidade)
        'buscar todos os municipios associados uma determnda provincia passando o codigo da provincia como paskametro
        Dim Where As String = ""
        If UCase(Codigo_da_Provincia50) <> "TODAS" Then Where = " and M.CodigoProvincia = ?"
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim ColunasASeleccionar As String = "M.CodigoCidade, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        Dim COMANDO_SQL As String = "SELECT " & ColunasASeleccionar & _
                      " FROM Tb00Cidades as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia " & Where & " and M.Excluido = False" & _
                      " ORDER BY M.Designacao"
        COMANDO_SQL = COMANDO_SQL
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        ' The parameter is bound only when the province filter was added to the SQL text, keeping
        ' placeholders and parameters in step.
        If Where <> "" Then comando.Parameters.AddWithValue("?", If(Codigo_da_Provincia50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = comando.ExecuteReader
        Dim MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS As New List(Of Cidade)
        Dim NUMERO_DE_ORDEM As Integer = 0
        While DADOS_VINDOS_DA_BASE_DE_DADOS.Read
            NUMERO_DE_ORDEM += 1
            Dim UM_MUNICIPIO As New Cidade(String_de_conexao_local80)
            UM_MUNICIPIO.NumeroOrdem = NUMERO_DE_ORDEM
            UM_MUNICIPIO.CodigoCidade = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
            UM_MUNICIPIO.CodigoProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(1)
            UM_MUNICIPIO.Designacao = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(2)
            UM_MUNICIPIO.EhCapital = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(3)
            UM_MUNICIPIO.NomeProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(4)
            MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS.Add(UM_MUNICIPIO)
        End While
        ligacao.Close()
        Return MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS
    End Function

    ''' <summary>
    ''' Returns the city with the given code together with its province name. There is no Excluido
    ''' filter, so soft-deleted cities are returned too.
    ''' </summary>
    Public Function BUSCAR(CodigoCidde50 As String) As Cidade
        'buscar a cidade com o codigo passado como parametro
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim ColunasASeleccionar As String = "M.CodigoCidade, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        Dim COMANDO_SQL As String = "SELECT " & ColunasASeleccionar & _
                      " FROM Tb00Cidades as M, Tb00Provincias as P" & _
                      " WHERE M.CodigoProvincia = P.CodigoProvincia and " & _
                      "CodigoCidade = ?"
        COMANDO_SQL = COMANDO_SQL
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(CodigoCidde50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = comando.ExecuteReader
        ' When no row matches, Read returns False and reading Item raises an exception. Finally
        ' still closes the connection before the exception reaches the caller.
        Try
            DADOS_VINDOS_DA_BASE_DE_DADOS.Read()
            Dim UM_MUNICIPIO As New Cidade(String_de_conexao_local80)
            UM_MUNICIPIO.NumeroOrdem = 1
            UM_MUNICIPIO.CodigoCidade = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
            UM_MUNICIPIO.CodigoProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(1)
            UM_MUNICIPIO.Designacao = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(2)
            UM_MUNICIPIO.EhCapital = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(3)
            UM_MUNICIPIO.NomeProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(4)
            Return UM_MUNICIPIO
        Finally
            ligacao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists non-deleted cities whose designation contains the given text, optionally within one
    ''' province ("TODAS" in any case means all provinces), ordered by designation.
    ''' </summary>
    Public Function LISTAR_POR_NOME(Designacao50 As String, Codigo_da_Provincia50 As String) As List(Of Cidade)
        'buscar os municipios de uma determinada provincia cujo nome contem o texto passado como parametro
        Dim Where As String = ""
        If UCase(Codigo_da_Provincia50) <> "TODAS" Then Where = " and M.CodigoProvincia = ?"
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim ColunasASeleccionar As String = "M.CodigoCidade, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        Dim COMANDO_SQL As String = "SELECT " & ColunasASeleccionar & _
                      " FROM Tb00Cidades as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia " & Where & " and M.Excluido = False and M.Designacao like ?" & _
                      " ORDER BY M.Designacao"
        COMANDO_SQL = COMANDO_SQL
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        ' The province parameter has to be added before the name pattern because its "?" comes
        ' earlier in the SQL text. When Where is empty only the pattern is bound.
        If Where <> "" Then comando.Parameters.AddWithValue("?", If(Codigo_da_Provincia50, ""))
        ' The text is wrapped for a contains match, for example "Lu" becomes "%Lu%". A Nothing
        ' argument gives "%%", which matches every non-null designation.
        comando.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = comando.ExecuteReader
        Dim MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS As New List(Of Cidade)
        Dim NUMERO_DE_ORDEM As Integer = 0
        While DADOS_VINDOS_DA_BASE_DE_DADOS.Read
            NUMERO_DE_ORDEM += 1
            Dim UM_MUNICIPIO As New Cidade(String_de_conexao_local80)
            UM_MUNICIPIO.NumeroOrdem = NUMERO_DE_ORDEM
            UM_MUNICIPIO.CodigoCidade = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
            UM_MUNICIPIO.CodigoProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(1)
            UM_MUNICIPIO.Designacao = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(2)
            UM_MUNICIPIO.EhCapital = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(3)
            UM_MUNICIPIO.NomeProvincia = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(4)
            MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS.Add(UM_MUNICIPIO)
        End While
        ligacao.Close()
        Return MUNICIPIOS_PROVENIENTES_DA_BASE_DE_DADOS
    End Function

    ''' <summary>
    ''' Exact-name lookup with no Excluido filter. When several rows share the name, the code of the
    ''' first row the reader returns is used, and when none match, reading Item raises an exception
    ''' after the connection is closed by Finally.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(Designacao50 As String) As String
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        Ligacao.Open() 'abrimos a conexao
        Dim COMANDO_SQL As String = "SELECT CodigoCidade FROM Tb00Cidades WHERE Designacao = ?"
        Comando.CommandText = COMANDO_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = Comando.ExecuteReader
        Try
            DADOS_VINDOS_DA_BASE_DE_DADOS.Read()
            Dim VALOR_DO_CODIGO_A_RETORNAR As String = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
            Return VALOR_DO_CODIGO_A_RETORNAR
        Finally
            Ligacao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reverse of BUSCAR_CODIGO_POR_DESIGNACAO. It reads the designation of the given code,
    ''' including soft-deleted rows, and raises the same exception when no row matches.
    ''' </summary>
    Public Function BUSCAR_DESIGNACAO_POR_CODIGO(Codigo_Municipio50 As String) As String
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        Ligacao.Open() 'abrimos a conexao
        Dim COMANDO_SQL As String = "SELECT Designacao FROM Tb00Cidades WHERE CodigoCidade = ?"
        Comando.CommandText = COMANDO_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Codigo_Municipio50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = Comando.ExecuteReader
        Try
            DADOS_VINDOS_DA_BASE_DE_DADOS.Read()
            Dim Designacao_de_retorno As String = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
            Return Designacao_de_retorno
        Finally
            Ligacao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the codes of all non-deleted cities, with no ORDER BY. GetString expects the column
    ''' to hold text.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim COMANDO_SQL As String = "SELECT CodigoCidade FROM Tb00Cidades where Excluido = False"
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        Dim Resultado As OleDbDataReader
        Dim lista As New List(Of String)
        Resultado = comando.ExecuteReader
        While Resultado.Read
            lista.Add(Resultado.GetString(0))
        End While
        ligacao.Close()
        Return lista
    End Function

    ''' <summary>
    ''' Fills the given ComboBox with the designations of non-deleted cities, unsorted. The items
    ''' are cleared first, so calling it again replaces the list instead of appending to it.
    ''' </summary>
    Public Sub BUSCAR_DESIGNACAO(comboDesignacao50 As ComboBox)
        'VAMOS INICIALIZAR A CONEXAO E O COMANDO PARA USAR SQL
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        '--------PARA CONSULTAR DADOS NA BASE DADOS USAMOS O COMANDO SQL SELECT
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim COMANDO_SQL As String = "SELECT Designacao FROM Tb00Cidades WHERE Excluido = " & False & ""
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        Dim RESULTADO_DOS_DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader 'criamos uma instancia de leitor de dados
        'com o uso do metodo ExecuteReader do comando sql
        RESULTADO_DOS_DADOS_VINDOS_DA_BASE_DE_DADOS = comando.ExecuteReader
        comboDesignacao50.Items.Clear()
        While RESULTADO_DOS_DADOS_VINDOS_DA_BASE_DE_DADOS.Read 'metodo executar enquanto houver dados na tabela
            comboDesignacao50.Items.Add(RESULTADO_DOS_DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0))
        End While
        'fechamos a ligacao
        ligacao.Close()
    End Sub

    ''' <summary>
    ''' Same set of names as BUSCAR_DESIGNACAO, but returned as a list sorted by designation.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES() As List(Of String)
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim COMANDO_SQL As String = "SELECT Designacao FROM Tb00Cidades where Excluido = False ORDER BY Designacao"
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        Dim Resultado As OleDbDataReader
        Dim lista As New List(Of String)
        Resultado = comando.ExecuteReader
        While Resultado.Read
            lista.Add(Resultado.GetString(0))
        End While
        ligacao.Close()
        Return lista
    End Function

    ''' <summary>
    ''' Sorted names of the non-deleted cities whose CodigoProvincia equals the argument. An unknown
    ''' code gives an empty list.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES_DESTA_PROVINCIA(IdProvincia50 As String) As List(Of String)
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim COMANDO_SQL As String = "SELECT Designacao FROM Tb00Cidades where CodigoProvincia = ? and Excluido = False ORDER BY Designacao"
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(IdProvincia50, ""))
        Dim Resultado As OleDbDataReader
        Dim lista As New List(Of String)
        Resultado = comando.ExecuteReader
        While Resultado.Read
            lista.Add(Resultado.GetString(0))
        End While
        ligacao.Close()
        Return lista
    End Function

    ''' <summary>
    ''' Looks up the province by its designation through a subquery, then lists that province's
    ''' non-deleted city names in order. When no province has that name the subquery yields no
    ''' value, so no city matches and the list is empty.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES_DESTA_PROVINCIA_POR_NOME_PROVINCIA(NomeProvincia50 As String) As List(Of String)
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim condicao As String = " where CodigoProvincia = (SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao = ?) and Excluido = False"
        Dim COMANDO_SQL As String = "SELECT Designacao FROM Tb00Cidades" & condicao & " ORDER BY Designacao"
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(NomeProvincia50, ""))
        Dim Resultado As OleDbDataReader
        Dim lista As New List(Of String)
        Resultado = comando.ExecuteReader
        While Resultado.Read
            lista.Add(Resultado.GetString(0))
        End While
        ligacao.Close()
        Return lista
    End Function

    ''' <summary>
    ''' Counts every city row of the province, including soft-deleted ones, since there is no
    ''' Excluido test. The result is 0 for a province without cities.
    ''' </summary>
    Public Function QUANTAS_CIDADES_TEM_ESTA_PROVINCIA(IdProvincia50 As String) As Integer
        Dim ligacao As New OleDb.OleDbConnection
        Dim comando As New OleDb.OleDbCommand
        ligacao.ConnectionString = String_de_conexao_local80 ' parametrizamos a conexao
        ligacao.Open() 'abrimos a conexao
        Dim Condicao As String = " WHERE CodigoProvincia = ?"
        Dim COMANDO_SQL As String = "SELECT COUNT(CodigoCidade) FROM Tb00Cidades" & Condicao & ""
        comando.CommandText = COMANDO_SQL
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(IdProvincia50, ""))
        Dim DADOS_VINDOS_DA_BASE_DE_DADOS As OleDbDataReader = comando.ExecuteReader
        DADOS_VINDOS_DA_BASE_DE_DADOS.Read()
        Dim TOTAL_DE_CIDADES As Integer = DADOS_VINDOS_DA_BASE_DE_DADOS.Item(0)
        ligacao.Close()
        Return TOTAL_DE_CIDADES
    End Function

End Class
