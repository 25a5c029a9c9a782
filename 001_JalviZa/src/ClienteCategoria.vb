' Stores and reads customer categories in tb01CategoriaClientes through OleDb; most shared
' functions open their own connection from the string passed in, run one parameterized command and
' close it. GRVAR creates or updates a category and returns its code. That code is then the key
' for the lookups, the duplicate-name check and the client count, and separate queries turn names
' into codes and codes back into names. Every '?' placeholder is positional, so values must be
' added in the order they appear in the SQL. List functions number their rows 1, 2, 3… in Numero,
' while the single lookup sets it to 0.
Imports System.Data.OleDb

Public Class ClienteCategoria
    ''' <summary>
    ''' Holds the row's position within a list result as text, starting at 1; the single-row lookup
    ''' sets it to 0.
    ''' </summary>
    Property Numero As String
    Property Codigo_Categoria As String
    Property Designacao As String
    Property Comentario As String
    ''' <summary>
    ''' Inserts when Id50 is "NOVO" in any letter case and otherwise updates the row whose code
    ''' equals Id50. It returns the new or updated code, or "Vazio" when the update did not change
    ''' exactly one row, which includes an unknown code.
    ''' </summary>
    Public Shared Function GRVAR(St50 As String, Id50 As String, Designacao50 As String, Comentario50 As String) As String
        If UCase(Id50) = "NOVO" Then
            ' The next number comes from the Numeracao column of the same table and is written
            ' back into that column, so the stored number and the generated code stay paired.
            Dim NovoNumero As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb01CategoriaClientes", "Numeracao")
            Dim Letra As String = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovoNumero, 6)
            ' The code is "AAM" followed by the text the helper builds from the number with length
            ' 6; for instance, a helper result of "000012" gives "AAM000012".
            Dim CodigoCategoriaCliente As String = "AAM" & Letra

            ' In VB a Nothing string also compares equal to "", so a missing comment is stored as
            ' the default text too.
            If Comentario50 = "" Then Comentario50 = "Sem comentário"


            Dim Mysql3 As String
            Dim cn As New OleDbConnection
            Dim cm As New OleDbCommand
            Dim reader As OleDbDataReader

            cn.ConnectionString = St50
            cn.Open()
            Dim Ff1 As String = "Numeracao, CodigoCategoriaCliente, Designacao, Comentario"
            ' The number and the code go into the SQL text directly because both are produced
            ' above; only the name and the comment use placeholders, and they are bound next in
            ' that order.
            Dim Ff2 As String = NovoNumero & ", '" & CodigoCategoriaCliente & "', ?,"
            Dim Ff3 As String = "?"
            Mysql3 = "INSERT INTO tb01CategoriaClientes (" & Ff1 & ") VALUES (" & Ff2 & Ff3 & ")"
            cm.CommandText = Mysql3
            ' Nothing becomes "" so the parameter always carries a string value.
            cm.Parameters.AddWithValue("?", If(Designacao50, ""))
            cm.Parameters.AddWithValue("?", Comentario50)
            cm.CommandType = CommandType.Text
            cm.Connection = cn
            reader = cm.ExecuteReader()
            cn.Close()

            Return CodigoCategoriaCliente
        Else
            If Comentario50 = "" Then Comentario50 = "Sem comentário"


            Dim Mysql3 As String
            Dim cn As New OleDbConnection
            Dim cm As New OleDbCommand
            Dim reader As OleDbDataReader

            cn.ConnectionString = St50
            cn.Open()

            Dim GRR1 As String = "Designacao = ?, "
            Dim GRR2 As String = "Comentario = ?"

            Dim Wh2 As String = " WHERE CodigoCategoriaCliente = ?"

            Mysql3 = "UPDATE tb01CategoriaClientes SET " & GRR1 & GRR2 & Wh2 & ""

            cm.CommandText = Mysql3
            ' Binding order must follow the placeholders: name, then comment, then the code used
            ' in the WHERE clause.
            cm.Parameters.AddWithValue("?", If(Designacao50, ""))
            cm.Parameters.AddWithValue("?", Comentario50)
            cm.Parameters.AddWithValue("?", If(Id50, ""))
            cm.CommandType = CommandType.Text
            cm.Connection = cn

            reader = cm.ExecuteReader()
            ' RecordsAffected gives the number of rows the UPDATE changed, and it is read before
            ' the connection is closed.
            Dim n As Integer = reader.RecordsAffected
            cn.Close()

            ' When no category has this code, n is 0 and the caller gets "Vazio" instead of an
            ' exception.
            If n = 1 Then
                Return Id50
            Else
                Return "Vazio"
            End If

        End If
    End Function

    ''' <summary>
    ''' Removes the category row outright. The result is True only when one row was removed.
    ''' </summary>
    Public Shared Function EXCLUIR11(St50 As String, Codigo_Categoria_Cliente50 As String) As Boolean
        Dim Mysql3 As String
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()
        Dim Op2 As String = "Excluido = True"
        Dim Wh2 As String = "CodigoCategoriaCliente = ?"
        Mysql3 = "DELETE FROM tb01CategoriaClientes WHERE " & Wh2 & ""

        cm.CommandText = Mysql3
        cm.Parameters.AddWithValue("?", If(Codigo_Categoria_Cliente50, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()
        Dim n As Integer = reader.RecordsAffected
        cn.Close()
        ' If more than one row matched, all of them are deleted, yet the result is still False.
        If n = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads one category by its code into a new object with Numero 0. The result of Read is not
    ''' checked, so if no row matches, GetString raises an exception instead of returning Nothing. A
    ''' NULL Designacao or Comentario also makes GetString throw.
    ''' </summary>
    Public Shared Function BUSCAR_UM_TIMPO_DE_CLIENTE(St50 As String, Codigo_Categoria_Cliente50 As String) As ClienteCategoria
        Dim Mysql3 As String

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()
        Mysql3 = "SELECT CodigoCategoriaCliente, Designacao, Comentario FROM tb01CategoriaClientes WHERE CodigoCategoriaCliente = ?"

        cm.CommandText = Mysql3
        cm.Parameters.AddWithValue("?", If(Codigo_Categoria_Cliente50, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()

        reader.Read()

        Dim Row As New ClienteCategoria
        Row.Numero = 0
        ' Column positions 0 to 2 follow the order of the SELECT list.
        Row.Codigo_Categoria = reader.GetString(0)
        Row.Designacao = reader.GetString(1)
        Row.Comentario = reader.GetString(2)

        cn.Close()

        Return Row
    End Function

    ''' <summary>
    ''' Finds a category's code by exact match on its name; when several rows share the name, only
    ''' the first row the database returns is used.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DE_UMA_CATEGORIA_DE_CLIENTES(St50 As String, Designacao50 As String) As String
        Dim Mysql3 As String
        Dim WH As String = " WHERE Designacao = ?"

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()
        Mysql3 = "SELECT CodigoCategoriaCliente FROM tb01CategoriaClientes" & WH & ""

        cm.CommandText = Mysql3
        cm.Parameters.AddWithValue("?", If(Designacao50, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()

        Dim Idcomprador As String = Nothing
        ' If no row matches, GetString throws. Finally still closes the connection and the
        ' exception reaches the caller, so Nothing is not returned in that case.
        Try
            reader.Read()

            Idcomprador = reader.GetString(0)
        Finally
            cn.Close()
        End Try

        Return Idcomprador
    End Function

    ''' <summary>
    ''' Does the reverse of the previous lookup and returns the name for a code. It throws when the
    ''' code has no row, because the result of Read is not checked.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_DE_UMA_CATEGORIA_DE_CLIENTES(St50 As String, cODIGO_cATEGORIA_cLIENTE5050 As String) As String
        Dim Mysql3 As String

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader
        cn.ConnectionString = St50
        cn.Open()
        Mysql3 = "SELECT Designacao FROM tb01CategoriaClientes WHERE CodigoCategoriaCliente = ?"
        cm.CommandText = Mysql3
        cm.Parameters.AddWithValue("?", If(cODIGO_cATEGORIA_cLIENTE5050, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()
        reader.Read()
        Dim Idcomprador As String = reader.GetString(0)
        cn.Close()
        Return Idcomprador
    End Function

    Public Shared Function ESTA_CATEGORIA_NAO_TEM_NENHUM_CLIENTE(St50 As String, Entidade50 As String, Codigo_Categoria50 As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns True when a category other than the one with Codigo_Categoria50 already uses the
    ''' name nOME80. With "Revenda" stored under AAM000001, checking ("AAM000001", "Revenda") counts
    ''' 0 and returns False, while ("NOVO", "Revenda") counts 1 and returns True, since a code that
    ''' matches no row lets every row with that name count.
    ''' </summary>
    Public Shared Function EXISTE_JA_UMA_CATEGORIA_ALEM_DESTA(St50 As String, Codigo_Categoria50 As String, nOME80 As String) As Boolean
        Dim Mysql3 As String
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()
        Dim WH As String = " WHERE Designacao = ? AND CodigoCategoriaCliente <> ?"
        Mysql3 = "SELECT COUNT(CodigoCategoriaCliente) FROM tb01CategoriaClientes" & WH & ""

        cm.CommandText = Mysql3
        ' Name first, then code, matching the two placeholders in WH.
        cm.Parameters.AddWithValue("?", If(nOME80, ""))
        cm.Parameters.AddWithValue("?", If(Codigo_Categoria50, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()

        reader.Read()
        Dim QT As Integer = reader.GetInt32(0)
        cn.Close()

        If QT > 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Counts the rows in tb01Clientes that reference the category code. The query has no Excluido
    ''' filter, so clients marked as excluded are counted as well.
    ''' </summary>
    Public Shared Function QUANTOS_CLIENTES_TEM_ESTA_CATEGORIA(St50 As String, Id50 As String) As Integer
        Dim Mysql3 As String

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()
        Mysql3 = "SELECT COUNT(CodigoCategoriaCliente) FROM tb01Clientes WHERE CodigoCategoriaCliente = ?"
        cm.CommandText = Mysql3
        cm.Parameters.AddWithValue("?", If(Id50, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()

        reader.Read()
        Dim NumeroDeClientes As Integer
        NumeroDeClientes = reader.GetInt32(0)

        cn.Close()
        Return NumeroDeClientes
    End Function

    ''' <summary>
    ''' Returns the names of categories not marked Excluido and leaves out the row with code '0'.
    ''' There is no ORDER BY, so the order is whatever the database returns.
    ''' </summary>
    Public Shared Function LISTARNOMES_DE_CATEGORIAS(St50 As String) As List(Of String)
        Dim Mysql3 As String

        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader
        cn.ConnectionString = St50
        cn.Open()
        Mysql3 = "SELECT Designacao FROM tb01CategoriaClientes where CodigoCategoriaCliente <> '0' and Excluido = False"
        cm.CommandText = Mysql3
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()

        Dim Lista As New List(Of String)

        While reader.Read

            Lista.Add(reader.GetString(0))
        End While
        cn.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Returns the code and name of every category not marked Excluido, sorted by name; unlike the
    ''' name-only list, this query keeps code '0'. Numero counts in that sorted order, so three
    ''' categories get 1, 2 and 3.
    ''' </summary>
    Public Shared Function LISTAR_CATEGORIAS_DE_CLIENTES(St50 As String) As List(Of ClienteCategoria)
        Dim Mysql3 As String
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()
        Dim F1 As String = "CodigoCategoriaCliente, Designacao"
        Dim F2 As String = ""
        Mysql3 = "SELECT " & F1 & F2 & " FROM tb01CategoriaClientes where Excluido = False ORDER BY Designacao"
        cm.CommandText = Mysql3
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()
        Dim Lista As New List(Of ClienteCategoria)
        Dim N As Integer = 0
        Dim Row As ClienteCategoria
        While reader.Read
            Row = New ClienteCategoria
            N = N + 1
            Row.Numero = N
            Row.Codigo_Categoria = reader.GetString(0)
            Row.Designacao = reader.GetString(1)

            Lista.Add(Row)
        End While
        cn.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Has the same shape as LISTAR_CATEGORIAS_DE_CLIENTES, but skips code '0' and keeps only names
    ''' that contain Nome50 anywhere.
    ''' </summary>
    Public Shared Function LISTAR_CATEGORIAS_DE_CLIENTES_POR_NOME(St50 As String, Nome50 As String) As List(Of ClienteCategoria)
        Dim Mysql3 As String
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = St50

        cn.Open()
        Dim F1 As String = "CodigoCategoriaCliente, Designacao"
        Dim Wh As String = " WHERE CodigoCategoriaCliente <> '0' and Excluido = False and Designacao like ?"
        Mysql3 = "SELECT " & F1 & " FROM tb01CategoriaClientes" & Wh & " ORDER BY Designacao"
        cm.CommandText = Mysql3
        ' Wrapping the text in % gives a substring match; an empty or Nothing Nome50 yields "%%",
        ' which matches every non-null name.
        cm.Parameters.AddWithValue("?", "%" & Nome50 & "%")
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()
        Dim Lista As New List(Of ClienteCategoria)
        Dim N As Integer = 0
        Dim Row As ClienteCategoria
        While reader.Read
            Row = New ClienteCategoria
            N = N + 1
            ' Numero restarts at 1 for each search, so it reflects the position in this filtered
            ' result rather than in the full list.
            Row.Numero = N
            Row.Codigo_Categoria = reader.GetString(0)
            Row.Designacao = reader.GetString(1)

            Lista.Add(Row)
        End While
        cn.Close()
        Return Lista
    End Function

End Class
