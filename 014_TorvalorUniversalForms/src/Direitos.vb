Imports System.Data
Imports System.Data.OleDb

Public Class Direitos
    Public Property CodigoDireito As String
    Public Property Designacao As String
    Public Property Observacao As String
    Public Property CodigoModulo As String
    ''' <summary>
    ''' Filled only by the lookups that join Tb00Modulos, from the module's Designacao; ADICIONAR1
    ''' and ACTUALIZA never store it.
    ''' </summary>
    Public Property NomeModulo As String
    Public Property Apelido As String

    ''' <summary>
    ''' Binds Nothing as an empty string, so a missing value is saved as "" rather than NULL. OleDb
    ''' matches "?" placeholders by position, not by name, so the call order decides which column
    ''' gets each value.
    ''' </summary>
    Private Shared Sub ADICIONAR_PARAMETRO(ByVal SqlComando50 As OleDbCommand, ByVal Valor50 As String)
        SqlComando50.Parameters.AddWithValue("?", If(Valor50, ""))
    End Sub

    ''' <summary>
    ''' Inserts a new, not deleted right and returns True whenever no exception is raised; the
    ''' result does not reflect how many rows were written.
    ''' </summary>
    Public Shared Function ADICIONAR1(ByVal String_de_Conexao50 As String, ByVal IdDireito50 As String, ByVal CodigoModulo50 As String,
                                             ByVal Designacao50 As String, ByVal Observacao50 As String, ByVal Apelido50 As String) As Boolean
        ' The Numeracao value comes from Buscas.BUSCAR_NOVA_NUMERACAO and is written into the SQL
        ' text directly rather than bound as a parameter.
        Dim Novo_Codigo As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00Direitos", "Numeracao")

        Dim SQL As String
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        Dim Colunas As String = "Numeracao, CodigoDireito, Designacao, Observacao, CodigoModulo, Apelido, Excluido"
        ' With a numeration of 7 this gives "7, ?, ?, ?, ?, ?, False". Concatenating False
        ' produces the text False, which the SQL reads as the Excluido value.
        Dim Valores As String = "" & Novo_Codigo & ", ?, ?, ?, ?, ?, " & False

        SQL = "INSERT INTO Tb00Direitos (" & Colunas & ") VALUES (" & Valores & ")"
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ' These five calls must keep the column order of Colunas, from CodigoDireito through
        ' Apelido.
        ADICIONAR_PARAMETRO(SqlComando, IdDireito50)
        ADICIONAR_PARAMETRO(SqlComando, Designacao50)
        ADICIONAR_PARAMETRO(SqlComando, Observacao50)
        ADICIONAR_PARAMETRO(SqlComando, CodigoModulo50)
        ADICIONAR_PARAMETRO(SqlComando, Apelido50)

        ' The INSERT is run through ExecuteReader; the reader it returns is never read.
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()

        conTabela.Close()

        Return True
    End Function
    ''' <summary>
    ''' Rewrites every editable column of the right whose code is CodigoDireito50. It returns True
    ''' only when exactly one row changed, so an unknown code (0 rows) or a duplicated code (2 or
    ''' more rows) gives False.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal String_de_Conexao50 As String, ByVal CodigoModulo50 As String, ByVal CodigoDireito50 As String, ByVal Designacao50 As String, ByVal Observavao50 As String, ByVal Apelido50 As String) As Boolean
        Dim SQL As String
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        SQL = "UPDATE Tb00Direitos SET " & "" & " Designacao = ?, Observacao = ?, CodigoModulo = ?, Apelido = ? WHERE CodigoDireito = ?"
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ' The code parameter goes last because its placeholder comes last, in the WHERE clause.
        ADICIONAR_PARAMETRO(SqlComando, Designacao50)
        ADICIONAR_PARAMETRO(SqlComando, Observavao50)
        ADICIONAR_PARAMETRO(SqlComando, CodigoModulo50)
        ADICIONAR_PARAMETRO(SqlComando, Apelido50)
        ADICIONAR_PARAMETRO(SqlComando, CodigoDireito50)

        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()

        ' RecordsAffected holds the UPDATE's row count, which decides the result below.
        Dim NumerosDeLinhasAfectadas As Integer = drdReader.RecordsAffected

        conTabela.Close()

        If (NumerosDeLinhasAfectadas = 1) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Soft-deletes a right by setting Excluido to True, so the row stays in the table. The
    ''' argument is matched against CodigoDireito.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String, ByVal CodigoProvincia50 As String) As Boolean
        Dim SQL As String
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        Dim CONDICAO As String = " WHERE CodigoDireito = ?"

        SQL = "UPDATE Tb00Direitos SET Excluido = True" & CONDICAO & ""
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ADICIONAR_PARAMETRO(SqlComando, CodigoProvincia50)
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()

        Dim NumerosDeLinhasAfectadas As Integer = drdReader.RecordsAffected
        conTabela.Close()

        ' Both branches return True, so the result does not show whether a row matched.
        If (NumerosDeLinhasAfectadas = 1) Then
            Return True
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns the rights that are not deleted, in Designacao order. Each code from the first query
    ''' is expanded by a separate lookup that opens a second connection while this reader is still
    ''' open, so n rows cost n + 1 queries.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of Direitos)
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        ' Only column 0, the code, is used; the other fields come from the per-row lookup.
        Dim cabecalho As String = "CodigoDireito, Designacao, Observacao"

        Dim SQL As String = "SELECT " & cabecalho & " FROM Tb00Direitos where Excluido = False ORDER BY Designacao"
        SQL = SQL
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela

        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        Dim lista As New List(Of Direitos)
        Dim Direito As Direitos
        Dim i As Integer = 0
        While drdReader.Read()
            Direito = New Direitos
            ' A right whose CodigoModulo has no matching row in Tb00Modulos makes this lookup
            ' throw, which ends the whole listing.
            Direito = BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(String_de_Conexao50, drdReader(0))
            lista.Add(Direito)
        End While

        conTabela.Close()

        Return lista
    End Function
    ''' <summary>
    ''' Loads one right with its module name through a join on CodigoModulo. Excluido is not
    ''' checked, so deleted rights are still found. The Try/Finally closes the connection even when
    ''' reading fails.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(ByVal String_de_Conexao50 As String, ByVal CodigoDoreito50 As String) As Direitos
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()
        Try

        Dim cabecalho As String = "D.CodigoDireito, D.Designacao, D.Observacao, D.CodigoModulo, D.Apelido, M.Designacao"
        Dim tabela As String = "Tb00Direitos as D, Tb00Modulos as M"
        Dim condicao As String = " WHERE D.CodigoModulo = M.CodigoModulo and CodigoDireito = ?"
        Dim SQL As String = "SELECT " & cabecalho & " FROM " & tabela & "" & condicao & ""
        SQL = SQL
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ADICIONAR_PARAMETRO(SqlComando, CodigoDoreito50)

        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        ' When no row matches, Read returns False and the field access below throws instead of
        ' returning Nothing.
        drdReader.Read()

        Dim Direito As New Direitos
        ' Fields are assigned to String properties, so a DBNull value, for example an empty
        ' Observacao, raises a conversion exception.
        Direito.CodigoDireito = drdReader(0)
        Direito.Designacao = drdReader(1)
        Direito.Observacao = drdReader(2)
        Direito.CodigoModulo = drdReader(3)
        Direito.Apelido = drdReader(4)
        Direito.NomeModulo = drdReader(5)

        Return Direito
        Finally
        conTabela.Close()
        End Try

    End Function
    ''' <summary>
    ''' Same join and mapping as the lookup by code, but it matches Designacao exactly and takes the
    ''' first row if several share it. A name with no match throws when the fields are read.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREIRO_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Nome50 As String) As Direitos
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        Dim cabecalho As String = "D.CodigoDireito, D.Designacao, D.Observacao, D.CodigoModulo, D.Apelido, M.Designacao"
        Dim tabela As String = "Tb00Direitos as D, Tb00Modulos as M"
        Dim condicao As String = " WHERE D.CodigoModulo = M.CodigoModulo and D.Designacao = ?"
        Dim SQL As String = "SELECT " & cabecalho & " FROM " & tabela & "" & condicao & ""
        SQL = SQL
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ADICIONAR_PARAMETRO(SqlComando, Nome50)

        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        drdReader.Read()

        Dim Direito As New Direitos
        Direito.CodigoDireito = drdReader(0)
        Direito.Designacao = drdReader(1)
        Direito.Observacao = drdReader(2)
        Direito.CodigoModulo = drdReader(3)
        Direito.Apelido = drdReader(4)
        Direito.NomeModulo = drdReader(5)

        conTabela.Close()
        Return Direito

    End Function
    ''' <summary>
    ''' Returns the rights that are not deleted whose Designacao contains the given text. There is
    ''' no ORDER BY, so the order is whatever the database returns.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As List(Of Direitos)
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        Dim cabecalho As String = "CodigoDireito"

        Dim SQL As String = "SELECT " & cabecalho & " FROM Tb00Direitos where Excluido = False and Designacao like ? "
        SQL = SQL
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ' The value is wrapped in % on both sides, so "Vend" becomes "%Vend%" and matches the text
        ' anywhere in the designation.
        ADICIONAR_PARAMETRO(SqlComando, "%" & Designacao50 & "%")

        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        Dim lista As New List(Of Direitos)
        Dim Direito As Direitos
        Dim i As Integer = 0
        While drdReader.Read()
            Direito = New Direitos
            Direito = BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(String_de_Conexao50, drdReader(0))
            lista.Add(Direito)
        End While

        conTabela.Close()

        Return lista
    End Function
    Public Shared Function LISTAR_POR_MODULO(ByVal String_de_Conexao50 As String, ByVal CodigoModulo50 As String) As List(Of Direitos)
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        Dim cabecalho As String = "CodigoDireito"

        Dim condicao As String = " where Excluido = False and CodigoModulo = ?"

        If UCase(CodigoModulo50) = "TODOS" Then
            condicao = " where Excluido = False"
        End If
        Dim SQL As String = "SELECT " & cabecalho & " FROM Tb00Direitos" & condicao & ""
        SQL = SQL
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        If UCase(CodigoModulo50) <> "TODOS" Then
            ADICIONAR_PARAMETRO(SqlComando, CodigoModulo50)
        End If

        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        Dim lista As New List(Of Direitos)
        Dim Direito As Direitos
        Dim i As Integer = 0
        While drdReader.Read()
            Direito = New Direitos
            Direito = BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(String_de_Conexao50, drdReader(0))
            lista.Add(Direito)
        End While

        conTabela.Close()

        Return lista
    End Function
    ''' <summary>
    ''' Returns the code of the first row whose Designacao matches exactly, deleted rows included.
    ''' It throws when no row matches.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String
        Dim SQL As String
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        SQL = "SELECT CodigoDireito FROM Tb00Direitos WHERE Designacao = ?"
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ADICIONAR_PARAMETRO(SqlComando, Designacao50)
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        drdReader.Read()
        Dim i As String = drdReader(0)
        conTabela.Close()
        Return i
    End Function
    ''' <summary>
    ''' Reverse of the lookup above: returns the Designacao for an exact code, deleted rows
    ''' included. It throws when the code is absent.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoDireito50 As String) As String
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand
        Dim SQL As String

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()
        SQL = "SELECT Designacao FROM Tb00Direitos WHERE CodigoDireito = ?"
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        ADICIONAR_PARAMETRO(SqlComando, CodigoDireito50)
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        drdReader.Read()
        Dim i As String = drdReader(0)
        conTabela.Close()
        Return i
    End Function
    ''' <summary>
    ''' Collects the codes of every right that is not deleted, in database order. GetString needs a
    ''' text column and throws on a NULL code.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()
        SqlComando.CommandText = "SELECT CodigoDireito FROM Tb00Direitos where Excluido = False"
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        Dim Lista As New List(Of String)
        While drdReader.Read()
            Lista.Add(drdReader.GetString(0))
        End While
        conTabela.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Replaces the combo box contents with the designations of the rights that are not deleted,
    ''' with no ordering. Each item is the raw field value read from the reader.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(ByVal String_de_Conexao50 As String, ByVal comboDesignacao50 As Windows.Forms.ComboBox)
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand
        Dim SQL As String

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        SQL = "SELECT Designacao FROM Tb00Direitos WHERE Excluido = " & False & ""
        SqlComando.CommandText = SQL
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        ' Clearing first keeps repeated calls from adding duplicate entries.
        comboDesignacao50.Items.Clear()
        While (drdReader.Read())
            comboDesignacao50.Items.Add(drdReader(0))
        End While
        conTabela.Close()

    End Sub
    Public Shared Function LISTAR_TODOS_NOMES(ByVal String_de_Conexao50 As String, ByVal CodigoModulo50 As String) As List(Of String)
        Dim conTabela As OleDbConnection = New OleDbConnection
        Dim SqlComando As OleDbCommand = New OleDbCommand
        Dim Condicao As String

        conTabela.ConnectionString = String_de_Conexao50
        conTabela.Open()

        Dim OrdenarPor As String = " ORDER BY Designacao"
        Condicao = " where Excluido = False"

        If UCase(CodigoModulo50) <> "TODOS" Then
            Condicao = " where Excluido = False AND CodigoModulo = ?"
            ' The parameter is bound before CommandText is set; this works because the parameter
            ' collection does not depend on the text, and the only placeholder is the one in this
            ' condition.
            ADICIONAR_PARAMETRO(SqlComando, CodigoModulo50)
        End If
        SqlComando.CommandText = "SELECT Designacao FROM Tb00Direitos" & Condicao & "" & OrdenarPor & ""
        SqlComando.CommandType = CommandType.Text
        SqlComando.Connection = conTabela
        Dim drdReader As OleDbDataReader = SqlComando.ExecuteReader()
        Dim Lista As New List(Of String)
        While drdReader.Read()
            Lista.Add(drdReader.GetString(0))
        End While
        conTabela.Close()
        Return Lista
    End Function

End Class
