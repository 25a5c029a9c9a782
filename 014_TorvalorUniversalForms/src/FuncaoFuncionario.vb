''' <summary>
''' Represents one employee role from tb02FuncoesParaFuncionario (code, designation, age limits,
''' monthly allowance, minimum working time, comment) and offers shared methods to add, change,
''' soft-delete and query roles through OleDb. Every method opens a new connection from the string
''' it receives, binds any parameters to positional ? placeholders in the order they are added, and
''' closes the connection before returning normally. Deletion only sets Excluido, so LISTAR_TODAS,
''' LISTAR_POR_NOME and LISTAR_NOMES_TODAS_FUNCOES hide deleted roles, while lookups by code or name
''' still find them. The two object-list methods read codes first and then load each role through
''' BUSCAR_UMA_FUNCAO_POR_CODIGO. Two queries also read tb02Funcionarios to link employees to their
''' role.
''' </summary>
Public Class FuncaoFuncionario
#Region "Propriedades"
    Public Property Numero As Integer
    Public Property Codigo_Funcao As String
    Public Property Designacao As String
    Public Property IdadeMinima As Integer
    Public Property IdadeMaxima As Integer
    Public Property SubssidioMensal As Double
    Public Property TempoMinimoTrabalho As Integer
    Public Property Comentario As String
#End Region

#Region "DML"

    ''' <summary>
    ''' Inserts a new role and returns the code it assigned. The number comes from
    ''' Buscas.BUSCAR_NOVA_NUMERACAO for the Numeracao column of this table, and it is stored both
    ''' as Numeracao and inside the code.
    ''' </summary>
    Public Shared Function ADICIONAR_FUNCAO(ByVal StConexao50 As String, ByVal Designacao50 As String, ByVal TempoMinimoDeTrabalho50 As Integer, ByVal Idade_Minima50 As Double, ByVal Idade_Maxima50 As Double, ByVal Subssidio_Mensal_Funcao50 As Integer, ByVal Comentario50 As String) As String
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(StConexao50, "tb02FuncoesParaFuncionario", "Numeracao")
        ' The code is the prefix FFunc0 followed by the number with no padding: number 7 gives
        ' FFunc07 and number 12 gives FFunc012.
        Dim Codigo_Funcao_Fun_atribuida As String = ("FFunc0" & Numeracao)
        ' VB string equality treats Nothing as equal to an empty string, so both a missing comment
        ' and an empty one are stored as the default text.
        If (Comentario50 = "") Then Comentario50 = "Sem comentário"
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()

        Dim Campos As String = "Numeracao, CodigoFuncaoFuncionario, Designacao,TempoMinimoDeTrabalho, IdadeMinima, IdadeMaxima, SubssidioMensalDaFuncao, Comentario"
        Dim Valores1 As String = ("?, ?, ?, ?, ")
        Dim Valores2 As String = ("?, ?, ?, ?")
        Dim Vals As String = Valores1 & Valores2
        ' The eight ? placeholders follow Campos, and OleDb binds them by position, so the
        ' parameter additions below must keep this exact column order.
        Dim SQL_Insert As String = "INSERT INTO tb02FuncoesParaFuncionario (" & Campos & ") VALUES (" & Vals & ")"
        Comm.CommandText = SQL_Insert
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@Numeracao", Numeracao)
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", Codigo_Funcao_Fun_atribuida)
        Comm.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Comm.Parameters.AddWithValue("@TempoMinimoDeTrabalho", TempoMinimoDeTrabalho50)
        Comm.Parameters.AddWithValue("@IdadeMinima", Idade_Minima50)
        Comm.Parameters.AddWithValue("@IdadeMaxima", Idade_Maxima50)
        Comm.Parameters.AddWithValue("@SubssidioMensalDaFuncao", Subssidio_Mensal_Funcao50)
        Comm.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))


        Dim Res1 As Data.OleDb.OleDbDataReader
        ' ExecuteReader is used only to run the INSERT. Nothing is read from the result, and the
        ' connection is closed right after.
        Res1 = Comm.ExecuteReader()
        Conn.Close()
        Return Codigo_Funcao_Fun_atribuida
    End Function

    ''' <summary>
    ''' Overwrites all editable fields of the role whose CodigoFuncaoFuncionario matches, and
    ''' reports success only when exactly one row changed. An unknown code changes 0 rows and gives
    ''' False.
    ''' </summary>
    Public Shared Function ACTUALIZAR(ByVal StConexao50 As String, ByVal Codigo_Categoria_Funcionario50 As String, ByVal Designacao50 As String, ByVal TempoMinimoDeTrabalho50 As Integer, ByVal Idade_Minima50 As Double, ByVal Idade_Maxima50 As Double, ByVal Subssidio_Mensal_Funcao50 As Integer, ByVal Comentario50 As String) As Boolean
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()

        Dim v1 As String = ("Designacao = ?, TempoMinimoDeTrabalho = ?,")
        Dim v2 As String = ("IdadeMinima = ?, IdadeMaxima = ?, ")
        Dim v3 As String = ("SubssidioMensalDaFuncao = ?,")
        Dim v4 As String = ("Comentario = ?")

        Dim ValoresFim As String = v1 & v2 & v3 & v4
        Dim SQL_Update As String = "UPDATE tb02FuncoesParaFuncionario SET " & ValoresFim & " WHERE CodigoFuncaoFuncionario = ?"
        Comm.CommandText = SQL_Update
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Comm.Parameters.AddWithValue("@TempoMinimoDeTrabalho", TempoMinimoDeTrabalho50)
        Comm.Parameters.AddWithValue("@IdadeMinima", Idade_Minima50)
        Comm.Parameters.AddWithValue("@IdadeMaxima", Idade_Maxima50)
        Comm.Parameters.AddWithValue("@SubssidioMensalDaFuncao", Subssidio_Mensal_Funcao50)
        Comm.Parameters.AddWithValue("@Comentario", If(Comentario50, ""))
        ' The code is added last because it fills the ? in the WHERE clause, which comes after the
        ' six SET placeholders.
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", If(Codigo_Categoria_Funcionario50, ""))

        Dim Res1 As Data.OleDb.OleDbDataReader
        Res1 = Comm.ExecuteReader()
        ' RecordsAffected on the reader returned for an UPDATE holds the number of rows the
        ' statement changed.
        Dim LinhaAfectua As Integer = Res1.RecordsAffected()
        Conn.Close()
        If (LinhaAfectua = 1) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Soft delete: the row stays in the table with Excluido set to True.
    ''' BUSCAR_UMA_FUNCAO_POR_CODIGO and the name lookups still find it, while the three listing
    ''' methods filter it out. Returns True only when exactly one row was flagged.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal StConexao50 As String, ByVal Codigo_Categoria_Funcionario50 As String) As Boolean
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim SQL_Update As String = "UPDATE tb02FuncoesParaFuncionario SET Excluido = True WHERE CodigoFuncaoFuncionario = ?"
        Comm.CommandText = SQL_Update
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", If(Codigo_Categoria_Funcionario50, ""))

        Dim Res1 As Data.OleDb.OleDbDataReader
        Res1 = Comm.ExecuteReader()
        Dim LinhaAfectua As Integer = Res1.RecordsAffected()
        Conn.Close()
        If (LinhaAfectua = 1) Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "DQL"

    ''' <summary>
    ''' Loads one role by code on a connection that the Using block disposes even when a read fails.
    ''' Read is not checked, so the code must exist. The typed getters also need matching column
    ''' types (GetInt32 for the integer columns, GetDouble for the allowance) and a non-null value
    ''' in every column, otherwise an exception is raised.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_FUNCAO_POR_CODIGO(ByVal StConexao50 As String, ByVal Codigo_Funcao_Funcionario50 As String) As FuncaoFuncionario
        Using Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "CodigoFuncaoFuncionario, Designacao,TempoMinimoDeTrabalho, IdadeMinima, IdadeMaxima, SubssidioMensalDaFuncao, Comentario"
        Dim Campos_Fim As String = ("" & Campos)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario WHERE CodigoFuncaoFuncionario = ?")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", If(Codigo_Funcao_Funcionario50, ""))
        Dim Res1 As Data.OleDb.OleDbDataReader
        Res1 = Comm.ExecuteReader()
        Res1.Read()
        Dim Linha As FuncaoFuncionario
        Linha = New FuncaoFuncionario()

        ' Numeracao is not part of the SELECT, so Numero is always returned as 0 by this method.
        Linha.Numero = 0
        Linha.Codigo_Funcao = Res1.GetString(0)
        Linha.Designacao = Res1.GetString(1)
        Linha.TempoMinimoTrabalho = Res1.GetInt32(2)
        Linha.IdadeMinima = Res1.GetInt32(3)
        Linha.IdadeMaxima = Res1.GetInt32(4)
        Linha.SubssidioMensal = Res1.GetDouble(5)
        Linha.Comentario = Res1.GetString(6)
        Conn.Close()
        Return Linha
        End Using
    End Function

    ''' <summary>
    ''' Finds the allowance of the role assigned to an employee. The inner SELECT maps
    ''' CodigoFuncionario to its CodigoFuncaoFuncionario in tb02Funcionarios, and the outer SELECT
    ''' reads that role's SubssidioMensalDaFuncao. If the employee does not exist or has no matching
    ''' role, no row comes back and GetDouble raises an exception.
    ''' </summary>
    Public Shared Function BUSCAR_SUBSSIDIO_MENSAL_DESTA_FUNCAO_Por_ID_funcionario(ByVal StConexao50 As String, ByVal CodigoFuncionario50 As String) As Double
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "SubssidioMensalDaFuncao"
        Dim Campos_Fim As String = ("" & Campos)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario WHERE CodigoFuncaoFuncionario = (SELECT CodigoFuncaoFuncionario FROM tb02Funcionarios WHERE CodigoFuncionario = ?)")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@CodigoFuncionario", If(CodigoFuncionario50, ""))
        Dim Res1 As Data.OleDb.OleDbDataReader

        Dim ValorResposta As String

        Res1 = Comm.ExecuteReader()

        Res1.Read()

        ' ValorResposta is declared as String, so the Double is converted to text here and back to
        ' Double by the implicit conversion at Return, both times using the current culture.
        ValorResposta = Res1.GetDouble(0)

        Conn.Close()
        Return ValorResposta
    End Function

    ''' <summary>
    ''' Does the same lookup as the employee version but starts directly from a role code. The
    ''' Finally block closes the connection even when no row matches and GetDouble throws.
    ''' </summary>
    Public Shared Function BUSCAR_SUBSSIDIO_MENSAL_DESTA_FUNCAO_Por_Codigo_Funcao(ByVal StConexao50 As String, ByVal Codigo_Funcao50 As String) As Double
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "SubssidioMensalDaFuncao"
        Dim Campos_Fim As String = ("" & Campos)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario WHERE CodigoFuncaoFuncionario = ?")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", If(Codigo_Funcao50, ""))
        Dim Res1 As Data.OleDb.OleDbDataReader

        Dim ValorResposta As String

        Try
            Res1 = Comm.ExecuteReader()

            Res1.Read()

            ValorResposta = Res1.GetDouble(0)

        Finally
            Conn.Close()
        End Try
        Return ValorResposta
    End Function

    ''' <summary>
    ''' Counts the employees in tb02Funcionarios that are linked to the role code. COUNT always
    ''' yields one row, so Read succeeds and an unused code returns 0.
    ''' </summary>
    Public Shared Function QUANTOS_FUNCIONARIOS_EXISTEM_NESTA_FUNCAO(ByVal StConexao50 As String, ByVal Codigo_Funcao50 As String) As Integer
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "COUNT(CodigoFuncaoFuncionario)"
        Dim Campos_Fim As String = ("" & Campos)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02Funcionarios WHERE CodigoFuncaoFuncionario = ?")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", If(Codigo_Funcao50, ""))
        Dim Res1 As Data.OleDb.OleDbDataReader
        Dim ValorResposta As Integer
        Res1 = Comm.ExecuteReader()
        Res1.Read()
        ValorResposta = Res1.Item(0)
        Conn.Close()
        Return ValorResposta
    End Function

    ''' <summary>
    ''' Returns the designation of a role by code, reading the first row only. The code must exist,
    ''' because on an empty result GetString raises an exception.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_DE_UMA_FUNCAO(ByVal StConexao50 As String, ByVal Codigo_Funcao_Funcionario50 As String) As String
        Using Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "Designacao"
        Dim Campos_Fim As String = ("" & Campos)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario WHERE CodigoFuncaoFuncionario = ?")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@CodigoFuncaoFuncionario", If(Codigo_Funcao_Funcionario50, ""))
        Dim Res1 As Data.OleDb.OleDbDataReader
        Dim ValorResposta As String
        Res1 = Comm.ExecuteReader()
        Res1.Read()
        ValorResposta = Res1.GetString(0)
        Conn.Close()
        Return ValorResposta
        End Using
    End Function

    ''' <summary>
    ''' Works the reverse way from BUSCAR_NOME_DE_UMA_FUNCAO, with an exact, not partial, match on
    ''' Designacao. If several roles share a name, the first row the database returns is used, since
    ''' there is no ORDER BY. Deleted roles are not excluded.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DE_UMA_FUNCAO_POR_NOME(ByVal StConexao50 As String, ByVal Nome_da_Funcao_Funcionario50 As String) As String
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "CodigoFuncaoFuncionario"
        Dim Campos_Fim As String = ("" & Campos)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario WHERE Designacao = ?")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        Comm.Parameters.AddWithValue("@Designacao", If(Nome_da_Funcao_Funcionario50, ""))
        Dim Res1 As Data.OleDb.OleDbDataReader
        Dim ValorResposta As String
        Res1 = Comm.ExecuteReader()
        Res1.Read()
        ValorResposta = Res1.GetString(0)
        Conn.Close()
        Return ValorResposta
    End Function

    ''' <summary>
    ''' Lists non-deleted roles in the order the database returns them. Only column 0 of each row is
    ''' used. The full object is rebuilt by BUSCAR_UMA_FUNCAO_POR_CODIGO, which opens a separate
    ''' connection for each role while this reader stays open, so N roles cost N + 1 queries.
    ''' </summary>
    Public Shared Function LISTAR_TODAS(ByVal StConexao50 As String) As List(Of FuncaoFuncionario)
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "CodigoFuncaoFuncionario, Designacao,TempoMinimoDeTrabalho, IdadeMinima,"
        Dim Campos2 As String = "IdadeMaxima, SubssidioMensalDaFuncao, Comentario"
        Dim Campos_Fim As String = (Campos & Campos2)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario where Excluido = False")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn

        Dim Res1 As Data.OleDb.OleDbDataReader

        Res1 = Comm.ExecuteReader()

        Dim Lista As New List(Of FuncaoFuncionario)
        Dim contador = 0
        ' populate list
        While (Res1.Read())
            Dim CodigoDaFuncao As String
            CodigoDaFuncao = Res1.GetString(0)
            Dim Linha As New FuncaoFuncionario()
            Linha = BUSCAR_UMA_FUNCAO_POR_CODIGO(StConexao50, CodigoDaFuncao)
            Lista.Add(Linha)
        End While
        Conn.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Uses the same two-step loading as LISTAR_TODAS, but is limited to non-deleted roles whose
    ''' designation contains the given text.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal StConexao50 As String, ByVal Designacao50 As String) As List(Of FuncaoFuncionario)
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "CodigoFuncaoFuncionario, Designacao,TempoMinimoDeTrabalho, IdadeMinima,"
        Dim Campos2 As String = "IdadeMaxima, SubssidioMensalDaFuncao, Comentario"
        Dim Campos_Fim As String = (Campos & Campos2)
        Dim SQL_select As String = ("SELECT " & Campos_Fim & " FROM tb02FuncoesParaFuncionario where Excluido = False and Designacao LIKE ?")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        ' The term is wrapped in % so it matches anywhere in the designation: "Mot" becomes
        ' "%Mot%". A Nothing term concatenates as empty and gives "%%", which matches every
        ' non-deleted role that has a designation.
        Comm.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")

        Dim Res1 As Data.OleDb.OleDbDataReader

        Res1 = Comm.ExecuteReader()

        Dim Lista As New List(Of FuncaoFuncionario)
        Dim contador = 0
        ' populate list
        While (Res1.Read())
            Dim CodigoDaFuncao As String
            CodigoDaFuncao = Res1.GetString(0)
            Dim Linha As New FuncaoFuncionario()
            Linha = BUSCAR_UMA_FUNCAO_POR_CODIGO(StConexao50, CodigoDaFuncao)
            Lista.Add(Linha)
        End While
        Conn.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Returns only designation strings for non-deleted roles, sorted alphabetically.
    ''' </summary>
    Public Shared Function LISTAR_NOMES_TODAS_FUNCOES(ByVal StConexao50 As String) As List(Of String)
        Dim Conn As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection
        Dim Comm As Data.OleDb.OleDbCommand = New Data.OleDb.OleDbCommand
        Conn.ConnectionString = StConexao50
        Conn.Open()
        Dim Campos As String = "Designacao"
        ' On top of deleted rows, rows with an empty code or the code 'padrao' are left out. Those
        ' roles never appear in this list, although LISTAR_TODAS can still return them.
        Dim Exclui = (" where Excluido = False and CodigoFuncaoFuncionario <> '' AND CodigoFuncaoFuncionario <> 'padrao'")
        Dim SQL_select As String = ("SELECT " & Campos & " FROM tb02FuncoesParaFuncionario" & Exclui & " ORDER BY Designacao")
        SQL_select = SQL_select
        Comm.CommandText = SQL_select
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn

        Dim Res1 As Data.OleDb.OleDbDataReader

        Res1 = Comm.ExecuteReader()

        Dim Lista As New List(Of String)
        Dim contador = 0
        ' populate list
        While (Res1.Read())
            Dim Nome_Do_Cargo As String
            ' GetString raises an exception on a NULL designation, so every row listed here must
            ' have one.
            Nome_Do_Cargo = Res1.GetString(0)
            Lista.Add(Nome_Do_Cargo)
        End While
        Conn.Close()
        Return Lista
    End Function

#End Region

End Class
