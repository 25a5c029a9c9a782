Imports System.Data.OleDb

''' <summary>
''' Holds one row of tb00Registos as plain strings. Each shared method builds its own
''' OleDbConnection from BUSCAR_STRING_DE_CONEXAO, opens it, runs one command and closes it, so
''' calls share no connection state.
''' </summary>
Public Class Licenca
    Public Property SerialDaLicenca As String
    Public Property CodigoModulo As String
    Public Property NomeDoModulo As String
    Public Property EstadoDoModulo As String
    Public Property EstadoDoModuloEN As String
    Public Property DataRegisto As String
    Public Property DataInstalacao As String
    Public Property DataUltimaActualizacao As String
    Public Property NomeComputador As String
    Public Property NsabiVersion As String
    Public Property LastKeyTime As String
    Public Property IdParceiro As String


    ''' <summary>
    ''' Runs the same unfiltered SELECT as LISTAR_TODOS_UTILIZADORES and maps only the first row the
    ''' reader yields. If the table is empty, Read returns False and the first Item access raises an
    ''' exception.
    ''' </summary>
    Public Shared Function BUSCAR_UM_MODULO(NomeUtiliz50 As String) As Licenca
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()

        Dim r As OleDbDataReader

        ' Each fragment ends with a comma except the last, so concatenating them gives one valid
        ' column list. The column order fixes the reader indexes 0 to 10 used in the mapping
        ' below, so reordering a column here means changing those indexes too.
        Dim Fields As String = "D.Serial, D.DataInstalacao, D.DataUltimaActualizacao,"
        Dim Fields1 As String = "D.DataRegisto, D.CodigoDoModulo, D.NomeDoModulo,"
        Dim Fields2 As String = "D.NomeDoComputador, D.EstadoDeActividade, D.NsabiVersion,"
        Dim Fields3 As String = "D.LastKeyTime, D.ParceiroKey"

        Dim AllFields = Fields & Fields1 & Fields2 & Fields3
        Dim Table = "tb00Registos as D"
        Dim Wheres = ""

        Dim SQLstring = "SELECT " & AllFields & " FROM " & Table & Wheres & ""

        Cmd.CommandText = SQLstring
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        r = Cmd.ExecuteReader()

        r.Read()

        Dim Modulo = New Licenca

        ' Each Item value is an Object converted to String on assignment. A DBNull column value
        ' fails that conversion and raises an exception.
        Modulo.SerialDaLicenca = r.Item(0)
        Modulo.DataInstalacao = r.Item(1)
        Modulo.DataUltimaActualizacao = r.Item(2)
        Modulo.DataRegisto = r.Item(3)
        Modulo.CodigoModulo = r.Item(4)
        Modulo.NomeDoModulo = r.Item(5)
        Modulo.NomeComputador = r.Item(6)
        ' The EstadoDeActividade column (index 7) goes into EstadoDoModuloEN.
        Modulo.EstadoDoModuloEN = r.Item(7)
        Modulo.NsabiVersion = r.Item(8)
        Modulo.LastKeyTime = r.Item(9)
        Modulo.IdParceiro = r.Item(10)
        Conn.Close()

        Return Modulo
    End Function

    ''' <summary>
    ''' Returns one Licenca per row of tb00Registos, in the order the reader yields them. An empty
    ''' table gives an empty list, not Nothing.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_UTILIZADORES() As List(Of Licenca)
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()

        Dim r As OleDbDataReader

        Dim Fields As String = "D.Serial, D.DataInstalacao, D.DataUltimaActualizacao,"
        Dim Fields1 As String = "D.DataRegisto, D.CodigoDoModulo, D.NomeDoModulo,"
        Dim Fields2 As String = "D.NomeDoComputador, D.EstadoDeActividade, D.NsabiVersion,"
        Dim Fields3 As String = "D.LastKeyTime, D.ParceiroKey"

        Dim AllFields = Fields & Fields1 & Fields2 & Fields3
        Dim Table = "tb00Registos as D"
        Dim Wheres = ""

        Dim SQLstring = "SELECT " & AllFields & " FROM " & Table & Wheres & ""

        Cmd.CommandText = SQLstring
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        r = Cmd.ExecuteReader()

        Dim Lista = New List(Of Licenca)
        Dim i As Integer = 0
        While r.Read
            Dim Modulo = New Licenca

            Modulo.SerialDaLicenca = r.Item(0)
            Modulo.DataInstalacao = r.Item(1)
            Modulo.DataUltimaActualizacao = r.Item(2)
            Modulo.DataRegisto = r.Item(3)
            Modulo.CodigoModulo = r.Item(4)
            Modulo.NomeDoModulo = r.Item(5)
            Modulo.NomeComputador = r.Item(6)
            Modulo.EstadoDoModuloEN = r.Item(7)
            Modulo.NsabiVersion = r.Item(8)
            Modulo.LastKeyTime = r.Item(9)
            Modulo.IdParceiro = r.Item(10)
            Lista.Add(Modulo)

        End While
        Conn.Close()

        Return Lista
    End Function

    ''' <summary>
    ''' Sets the new password, resets TentativasRestantes to 0 and stamps NextUpDateDate with the
    ''' current time. Returns True only when exactly one row changed, so an unknown user (0 rows) or
    ''' duplicate usernames (2 or more) both give False.
    ''' </summary>
    Public Shared Function ACTUALIZASENHA_DO_UTILIZADOR(Username50 As String, NovaSenhat50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()

        Dim Update = "UPDATE Tb00Utilizadores SET "
        Dim r As OleDbDataReader

        ' Now() is converted to text using the current culture's date format. That text is
        ' embedded as a quoted literal, not passed as a parameter.
        Dim ActualDate As String = Now()
        Dim Fields As String = "PalavraPasse = ?, TentativasRestantes = 0, NextUpDateDate = '" & ActualDate & "'"
        Dim Where = " WHERE NomeDeUsuario = ?"

        Dim SQLstring = Update & Fields & Where & ""

        Cmd.CommandText = SQLstring
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' OLE DB binds ? placeholders by position, not by the @names. The password must be added
        ' before the username to match the SET-then-WHERE order, and a Nothing argument is sent as
        ' an empty string.
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(NovaSenhat50, ""))
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(Username50, ""))
        ' ExecuteReader is used for an UPDATE only to read RecordsAffected, the number of changed
        ' rows.
        r = Cmd.ExecuteReader()

        Dim IsUpDated = r.RecordsAffected
        Conn.Close()

        If IsUpDated = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Counts rows whose username and password both match the arguments and returns True for a
    ''' count of one or more. The username parameter is added first to match the placeholder order
    ''' in the WHERE clause.
    ''' </summary>
    Public Shared Function ESTE_UTILIZADOR_EH_AUTENTICO(NomeUsuario50 As String, Senha50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()

        Dim r As OleDbDataReader

        Dim Where = " WHERE NomeDeUsuario = ? and PalavraPasse = ?"
        Dim SQLstring = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Where & ""
        Cmd.CommandText = SQLstring
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(Senha50, ""))
        r = Cmd.ExecuteReader()

        ' COUNT always returns exactly one row, so this Read succeeds even when nothing matches;
        ' the value is then 0.
        r.Read()

        Dim UserCount As Integer = r.Item(0)
        Conn.Close()

        If UserCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same counting approach as ESTE_UTILIZADOR_EH_AUTENTICO with only the username condition. For
    ''' example, two rows with the same name give a count of 2, and the method still returns True.
    ''' </summary>
    Public Shared Function ESTE_UTILIZADOR_EXISTE(NomeUsuario50 As String) As Boolean
        Dim Conn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Conn.Open()

        Dim r As OleDbDataReader

        Dim Where = " WHERE NomeDeUsuario = ?"
        Dim SQLstring = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Where & ""
        Cmd.CommandText = SQLstring
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        r = Cmd.ExecuteReader()

        r.Read()

        Dim UserCount As Integer = r.Item(0)
        Conn.Close()

        If UserCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
