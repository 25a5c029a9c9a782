Imports System.Data.OleDb

''' <summary>
''' Loads, lists and checks user accounts in an OLE DB database, using the connection string from
''' Navegacao.BUSCAR_STRING_DE_CONEXAO. Each shared method opens its own connection, runs one
''' command whose values bind to positional "?" markers, and closes the connection. Listing reads
''' the names of non-deleted users, then calls the single-user lookup once per name, so each listed
''' user costs another connection and query while the outer reader stays open. The password update,
''' authentication and existence checks each return a Boolean derived from an affected-row count or
''' a COUNT result.
''' </summary>
Public Class UtilizadorLocalPoras

    Public Property CodigoUtilizador As String
    Public Property NomeCompleto As String
    Public Property PalavraPasse As String
    Public Property CodigoCategoria As String
    Public Property NomeCategoria As String
    Public Property NomeDeUsuario As String
    Public Property Estado As String
    Public Property ProximaActualizacao As DateTime
    Public Property UltimoLogin As DateTime
    Public Property UltimaActualizacao As DateTime
    Public Property NumeroDeTentativas As Integer
    Public Property Genero As String
    Public Property Email As String
    Public Property Telefone As String
    Public Property NomeApelido As String
    Public Property NomeTitulo As String

    '1=========================================
    Public Shared Function BUSCAR_UM_UTILIZADOR(NomeUtiliz50 As String) As UtilizadorLocalPoras
        Dim Connect As New OleDbConnection
        Dim DbCommand As New OleDbCommand
        Dim DRow As OleDbDataReader

        Connect.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Connect.Open()
        Try

        ' The reader indexes DRow(0) to DRow(12) below follow this column order, so reordering or
        ' inserting a column shifts every assignment. The comma join acts as an inner join: a user
        ' whose type code has no match in M yields no row.
        Dim slct = "D.CodigoTipoUtilizador, D.NomeDeUsuario, D.NomeCompleto, D.Genero, D.Estado, D.LastLoginDate, " +
                     "D.TentativasRestantes, D.NextUpDateDate, D.EmailDoUsuario, D.TelefoneDoUsuario, " +
                     "D.Apelido, D.Titulo, M.Designacao"
        Dim from = "Tb00Utilizadores as D, Tb00TiposDeUtilizadores as M"
        Dim where = " WHERE D.CodigoTipoUtilizador = M.CodigoTipoUtilizador and D.NomeDeUsuario = ?"
        Dim sqlText As String = "SELECT " + slct + " FROM " + from + where
        If sqlText Is Nothing Then sqlText = ""
        DbCommand.CommandText = sqlText
        ' OLE DB binds parameters by the order they are added, not by name. A Nothing user name is
        ' sent as an empty string.
        DbCommand.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))

        DbCommand.CommandType = CommandType.Text
        DbCommand.Connection = Connect
        DRow = DbCommand.ExecuteReader()

        ' When no row matches, the method returns Nothing, and the Finally block still closes the
        ' connection. Only the first matching row is used.
        If Not DRow.Read() Then Return Nothing
        ' PalavraPasse, CodigoUtilizador and UltimaActualizacao are not filled by this lookup.
        Dim Capturar As New UtilizadorLocalPoras
        ' Columns 0 to 7 and 12 are converted implicitly, so a DBNull there throws. Columns 8 to
        ' 11 go through ToString, which turns DBNull into an empty string.
        Capturar.CodigoCategoria = DRow(0)  '0
        Capturar.NomeDeUsuario = DRow(1)  '1
        Capturar.NomeCompleto = DRow(2)
        Capturar.Genero = DRow(3)
        Capturar.Estado = DRow(4)
        Capturar.UltimoLogin = DRow(5)
        Capturar.NumeroDeTentativas = DRow(6)
        Capturar.ProximaActualizacao = DRow(7)
        Capturar.Email = DRow(8).ToString()
        Capturar.Telefone = DRow(9).ToString()
        Capturar.NomeApelido = DRow(10).ToString()
        Capturar.NomeTitulo = DRow(11).ToString()

        Capturar.NomeCategoria = DRow(12)

        Return Capturar
        Finally
            Connect.Close()
        End Try
    End Function

    '2=========================================
    Public Shared Function LISTAR_TODOS_UTILIZADORES() As List(Of UtilizadorLocalPoras)
        Dim Connect As New OleDbConnection
        Dim DbCommand As New OleDbCommand
        Dim DRow As OleDbDataReader

        Connect.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Connect.Open()
        Try

        Dim slct = "NomeDeUsuario"
        ' Only users with Excluido = False are listed, but the per-name lookup below applies no
        ' such filter.
        Dim sqlText = "SELECT " + slct + " FROM Tb00Utilizadores WHERE Excluido= False"
        DbCommand.CommandText = sqlText

        DbCommand.CommandType = CommandType.Text
        DbCommand.Connection = Connect
        DRow = DbCommand.ExecuteReader()

        Dim ListaDeUtilizadores As New List(Of UtilizadorLocalPoras)
        Dim Capturar As New UtilizadorLocalPoras
        While (DRow.Read())
            ' Each name triggers a separate lookup on a second connection. If that lookup finds no
            ' joined row, Nothing is added to the list.
            Capturar = BUSCAR_UM_UTILIZADOR(DRow(0))
            ListaDeUtilizadores.Add(Capturar)
            Capturar = New UtilizadorLocalPoras
        End While

        Return ListaDeUtilizadores
        Finally
            Connect.Close()
        End Try

    End Function

    Public Shared Function ACTUALIZASENHA_DO_UTILIZADOR(Username50 As String, NovaSenhat50 As String) As Boolean
        Dim Connect As New OleDbConnection
        Dim DbCommand As New OleDbCommand
        Dim DRow As OleDbDataReader

        Connect.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Connect.Open()

        ' Assigning Now to a String formats it with the current culture. The result is embedded as
        ' a quoted literal, so the database must be able to parse that format.
        Dim Rightnow As String = Now
        ' Setting a new password also resets TentativasRestantes to 0 and stamps NextUpDateDate.
        Dim sSet As String = "PalavraPasse = ?, TentativasRestantes = 0, NextUpDateDate = '" + Rightnow + "'"
        Dim sWHERE As String = " WHERE NomeDeUsuario = ?"
        Dim sqlText As String = "UPDATE Tb00Utilizadores SET " + sSet + sWHERE
        If sqlText Is Nothing Then sqlText = ""
        DbCommand.CommandText = sqlText
        ' The password must be added before the user name, matching the order of the two "?"
        ' markers.
        DbCommand.Parameters.AddWithValue("?", If(NovaSenhat50, ""))
        DbCommand.Parameters.AddWithValue("?", If(Username50, ""))
        DbCommand.CommandType = CommandType.Text
        DbCommand.Connection = Connect
        DRow = DbCommand.ExecuteReader()
        ' For an UPDATE, RecordsAffected gives the number of rows changed.
        Dim LinhasAfectadas As Integer = DRow.RecordsAffected

        Connect.Close()
        ' Only exactly one changed row counts as success. Zero rows (an unknown user) returns
        ' False. Two rows with the same name also returns False, even though both were updated.
        If LinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function ESTE_UTILIZADOR_EH_AUTENTICO(NomeUsuario50 As String, Senha50 As String) As Boolean

        Dim Connect As New OleDbConnection
        Dim DbCommand As New OleDbCommand
        Dim DRow As OleDbDataReader

        Connect.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Connect.Open()

        ' A user authenticates only when the name and the stored password text match exactly and
        ' the account is not marked Excluido.
        Dim sWHERE As String = " WHERE NomeDeUsuario = ? and PalavraPasse = ? and Excluido = False"
        Dim sqlText As String = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + sWHERE
        If sqlText Is Nothing Then sqlText = ""
        DbCommand.CommandText = sqlText
        DbCommand.Parameters.AddWithValue("?", If(NomeUsuario50, ""))
        DbCommand.Parameters.AddWithValue("?", If(Senha50, ""))
        DbCommand.CommandType = CommandType.Text
        DbCommand.Connection = Connect
        DRow = DbCommand.ExecuteReader()
        DRow.Read()
        ' COUNT always returns one row, so Read succeeds and column 0 holds the number of matches.
        Dim TotalDeElementos As Integer = DRow(0)

        Connect.Close()
        Return TotalDeElementos > 0
    End Function

    Public Shared Function ESTE_UTILIZADOR_EXISTE(NomeUsuario50 As String) As Boolean

        Dim Connect As New OleDbConnection
        Dim DbCommand As New OleDbCommand
        Dim DRow As OleDbDataReader

        Connect.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Connect.Open()

        ' There is no Excluido filter here, so a deleted user still counts as existing.
        Dim sWHERE As String = " WHERE NomeDeUsuario = ?"
        Dim sqlText As String = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + sWHERE
        If sqlText Is Nothing Then sqlText = ""
        DbCommand.CommandText = sqlText
        DbCommand.Parameters.AddWithValue("?", If(NomeUsuario50, ""))
        DbCommand.CommandType = CommandType.Text
        DbCommand.Connection = Connect
        DRow = DbCommand.ExecuteReader()
        DRow.Read()
        Dim TotalDeElementos As Integer = DRow(0)

        Connect.Close()
        Return TotalDeElementos > 0
    End Function

End Class
