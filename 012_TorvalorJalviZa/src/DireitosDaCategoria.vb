' Manages the rows of Tb00DireitosDaCategoria that link a right code to a category code, which is
' stored in CodigoTipoUtilizador, and copies a category's rights to a user. Every Shared method
' opens its own OleDbConnection from the connection string it is given, runs its command and
' closes the connection, so calls share no state except the database. ADICIONAR_TODOS first
' deletes all of a category's rows through EXCLUIR_PRIVILEGIO_DO_USUARIO. It then inserts one row
' for each entry of Direitos.LISTAR through ADICIONAR23.
' ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR reads a category's codes with
' LISTAR_TODOS_CODIGOS_DE_DIREITOS_DESTA_CATEGORIA and passes each one to
' DireitosDoUsuario.ADICIONAR.
Imports System.Data.OleDb

Public Class DireitosDaCategoria
    Public Property CodigoDireitoDaCategoria As String
    Public Property CodigoDireito As String
    Public Property CodigoCategoria As String
    ''' <summary>
    ''' No method here reads this from the database; the single-row lookup assigns it a fixed
    ''' literal.
    ''' </summary>
    Public Property NomeDoDireito As String

    ''' <summary>
    ''' Inserts one category-right row and returns the string form of its new numbering, which
    ''' callers treat as a success marker when it is non-empty.
    ''' </summary>
    Public Shared Function ADICIONAR23(String_de_Conexao50 As String, IdDireito50 As String, IdCategoria50 As String) As String
        ' The next number comes from Buscas.BUSCAR_NOVA_NUMERACAO over the Numeracao column. The
        ' integer goes into Numeracao, and the string made from it with a length argument of 2
        ' goes into CodigoDireitoDaCategoria and is returned.
        Dim NumeracaoInteira = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00DireitosDaCategoria", "Numeracao")
        Dim NumeracaoString = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NumeracaoInteira, 2)
        Dim conn As New OleDbConnection
        Dim comd As New OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Try
        Dim Varredor As OleDbDataReader
        Dim Campos As String = "Numeracao, CodigoTipoUtilizador, CodigoDireito, CodigoDireitoDaCategoria, Excluido"
        Dim Sql As String
        ' Both numbering values are spliced into the SQL text as literals. The two ? markers then
        ' stand for CodigoTipoUtilizador and CodigoDireito, in that order.
        Dim Dados As String = NumeracaoInteira & ", ?, ?, '" & NumeracaoString & "',"
        Dim Excluido As String = "False"
        Dim SqlInsert As String = Dados & Excluido
        Sql = "INSERT INTO Tb00DireitosDaCategoria (" & Campos & ") VALUES (" & SqlInsert & ")"
        comd.CommandText = Sql
        ' OleDb binds ? markers by position, not by name, so the category must be added before the
        ' right for it to land in CodigoTipoUtilizador; swapping these two lines would swap the
        ' columns. A Nothing argument is stored as an empty string.
        comd.Parameters.AddWithValue("?", If(IdCategoria50, ""))
        comd.Parameters.AddWithValue("?", If(IdDireito50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Finally
            ' Closing in Finally releases the connection even when the INSERT throws; the
            ' exception then propagates and no number is returned.
            conn.Close()
        End Try
        Return NumeracaoString
    End Function

    ''' <summary>
    ''' Replaces a category's whole set of rights with one row for every right that Direitos.LISTAR
    ''' returns.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS(String_de_Conexao50 As String, IdCategoria50 As String) As String
        Dim pg = EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50, "Todos", IdCategoria50)
        Dim Retorno As String = ""
        Dim ListaDeDireitos As New List(Of Direitos)
        ListaDeDireitos = Direitos.LISTAR(String_de_Conexao50)
        Dim Contador As Integer = 0
        For Each Direito In ListaDeDireitos
            Dim Resultado = ADICIONAR23(String_de_Conexao50, Direito.CodigoDireito, IdCategoria50)
            If Resultado.Length > 0 Then Contador += 1
        Next
        If Contador > 0 Then Retorno = "Todos"
        Return Retorno
    End Function

    ''' <summary>
    ''' Returns the row matching the CodigoDireitoDoUsuario and NomeDeUsuario pair in
    ''' Tb00DireitosDoDaCategoria, or Nothing when no row matches. Columns are mapped by position,
    ''' in the order given in Campos.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50 As String, CodigoDoreitoDoUsuario50 As String, NomeDeUsuario50 As String) As DireitosDaCategoria
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Campos As String = "CodigoCategoria, CodigoDireito, CodigoDireitoDaCategoria"
        Dim Condicao As String = " WHERE CodigoDireitoDoUsuario = ? AND NomeDeUsuario = ?"
        Dim Sql As String = "SELECT " & Campos & " FROM Tb00DireitosDoDaCategoria" & Condicao & ""
        comd.CommandText = Sql
        comd.Parameters.AddWithValue("?", If(CodigoDoreitoDoUsuario50, ""))
        comd.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        ' With no Try/Finally here, the no-row path must close the connection itself before
        ' returning.
        If Not Varredor.Read() Then
            conn.Close()
            Return Nothing
        End If
        Dim Direito As New DireitosDaCategoria
        Direito.CodigoCategoria = Varredor.Item(0)
        Direito.CodigoDireito = Varredor.Item(1)
        Direito.CodigoDireitoDaCategoria = Varredor.Item(2)
        Direito.NomeDoDireito = "xxxxxxxxxxxxx"
        conn.Close()
        Return Direito
    End Function

    Public Shared Function BUSCAR_UM_DIREITO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As DireitosDaCategoria

    End Function


    ''' <summary>
    ''' Works in two stages. It reads the CodigoDireitoDoUsuario values for the user, and for each
    ''' one, while this reader is still open, calls BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO,
    ''' which opens a second connection per row. An entry is Nothing when that lookup matches no
    ''' row.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_DIREITOS_DESTE_USUARIO(String_de_Conexao50 As String, NomeDeUsuario50 As String) As List(Of DireitosDaCategoria)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Condicao As String = " where NomeDeUsuario = ?"
        Dim Sql As String = "SELECT CodigoDireitoDoUsuario FROM Tb00DireitosDoDaCategoria" & Condicao & ""
        comd.CommandText = Sql
        comd.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim ListaDeDireitos As New List(Of DireitosDaCategoria)
        Dim Contador As Integer = 0
        Dim Direito As DireitosDaCategoria
        Dim CodigoDoReito As String
        While Varredor.Read
            Direito = New DireitosDaCategoria
            CodigoDoReito = Varredor.Item(0)
            Direito = BUSCAR_UM_DIREITO_DO_USUARIO_POR_CODIGO_DIREITO(String_de_Conexao50, CodigoDoReito, NomeDeUsuario50)
            ListaDeDireitos.Add(Direito)
        End While
        conn.Close()
        Return ListaDeDireitos
    End Function


    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String) As List(Of String)

    End Function

    ''' <summary>
    ''' The filter is the category code in CodigoTipoUtilizador. Each right code read is passed to
    ''' Direitos.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO, one extra query per row, and the returned
    ''' strings keep the reader's row order.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES_DESTE_USUARIO(String_de_Conexao50 As String, IdCategoria50 As String) As List(Of String)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Condicao As String = " WHERE CodigoTipoUtilizador = ?"
        comd.CommandText = "SELECT CodigoDireito FROM Tb00DireitosDaCategoria" & Condicao & ""
        comd.Parameters.AddWithValue("?", If(IdCategoria50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Dim Varredor As OleDb.OleDbDataReader
        Varredor = comd.ExecuteReader
        Dim Lista As New List(Of String)
        Dim Designacao As String
        While Varredor.Read
            ' GetString needs CodigoDireito to be a text value; a DBNull in that column throws.
            Designacao = Direitos.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50, Varredor.GetString(0))
            Lista.Add(Designacao)
        End While
        conn.Close()
        Return Lista
    End Function

    Public Shared Function BUSCAR_UMA_AUTORIZACAO(String_de_Conexao50 As String, NomeDeusuario50 As String, IdDireito50 As String) As Boolean

    End Function

    Public Shared Function EXCLUIR_PRIVILEGIO_DO_USUARIO(String_de_Conexao50 As String, CodigoDireito50 As String, IdCat50 As String) As Boolean
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Varredor As OleDb.OleDbDataReader
        Dim Condicao As String
        If UCase(CodigoDireito50) <> "TODOS" Then
            Condicao = " WHERE CodigoDireito = ? and CodigoTipoUtilizador = ?"
            ' Parameters are added in the same order as their ? markers in each branch: right then
            ' category, or the category alone.
            comd.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
            comd.Parameters.AddWithValue("?", If(IdCat50, ""))
        Else
            Condicao = " WHERE CodigoTipoUtilizador = ?"
            comd.Parameters.AddWithValue("?", If(IdCat50, ""))
        End If
        Dim Sql As String = "DELETE FROM Tb00DireitosDaCategoria" & Condicao & ""
        comd.CommandText = Sql
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Varredor = comd.ExecuteReader
        Dim Resultado = Varredor.RecordsAffected
        conn.Close()
        ' RecordsAffected holds the number of rows removed, but both branches return True. The
        ' result is therefore True whenever the DELETE completes, whether 0, 1 or 5 rows went.
        If Resultado = 1 Then
            Return True
        Else
            Return True
        End If
    End Function

    Public Shared Function LISTAR_POR_USERNAME(String_de_Conexao50 As String, Username50 As String) As List(Of DireitosDaCategoria)

    End Function

    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(String_de_Conexao50 As String, Designacao50 As String) As String

    End Function

    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50 As String, CodigoDireito50 As String) As String

    End Function

    ''' <summary>
    ''' Copies a category's rights to a user. For each code of the category it looks up the right's
    ''' designation and inserts a user row through DireitosDoUsuario.ADICIONAR. The user's existing
    ''' rows are not removed first.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR(String_de_Conexao50 As String, CodigoCategoria50 As String, Username50 As String) As Boolean
        Dim Retorno As Boolean = False
        Dim ListaDeDireitos As New List(Of String)
        ListaDeDireitos = LISTAR_TODOS_CODIGOS_DE_DIREITOS_DESTA_CATEGORIA(String_de_Conexao50, CodigoCategoria50)
        Dim Contador As Integer = 0
        For Each CodigoDireito As String In ListaDeDireitos
            Dim Designacao As String = Direitos.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(String_de_Conexao50, CodigoDireito)
            ' ADICIONAR returns a String, which VB converts implicitly to Boolean. A numeric
            ' string becomes True unless it equals zero, and text that is neither numeric nor a
            ' Boolean word throws.
            Dim Resultado As Boolean = DireitosDoUsuario.ADICIONAR(String_de_Conexao50, CodigoDireito, Designacao, Username50)
            If Resultado Then Contador += 1
        Next
        ' True only when every insert counted, e.g. 3 of 3. An empty category gives 0 = 0 and so
        ' returns True.
        Retorno = Contador = ListaDeDireitos.Count
        Return Retorno
    End Function

    ''' <summary>
    ''' Returns the raw CodigoDireito values of a category in reader order, without testing
    ''' Excluido.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_DE_DIREITOS_DESTA_CATEGORIA(String_de_Conexao50 As String, CodigoCategoria50 As String) As List(Of String)
        Dim conn As New OleDb.OleDbConnection
        Dim comd As New OleDb.OleDbCommand
        conn.ConnectionString = String_de_Conexao50
        conn.Open()
        Dim Condicao As String = " WHERE CodigoTipoUtilizador = ?"
        comd.CommandText = "SELECT CodigoDireito FROM Tb00DireitosDaCategoria" & Condicao & ""
        comd.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
        comd.CommandType = CommandType.Text
        comd.Connection = conn
        Dim Varredor As OleDb.OleDbDataReader
        Varredor = comd.ExecuteReader
        Dim Lista As New List(Of String)
        While Varredor.Read
            Lista.Add(Varredor.GetString(0))
        End While
        conn.Close()
        Return Lista
    End Function

    Public Shared Sub LISTAR_NO_COMBO_BOX(String_de_Conexao50 As String, comboDesignacao50 As ComboBox)

    End Sub

End Class
