' Static helpers for the TorvalorSystem.accdb file. The helpers that touch the database each build
' the ACE OLEDB 12.0 connection string themselves, open a new OleDb connection, run one statement
' and close it again. No connection or state is kept between calls, so the helpers can be called
' in any order. Several of them read or write the Nome/Valor rows of the VariaveisDeSistema table,
' while others count or empty a table whose name the caller passes in.
Imports System.Data.OleDb
Imports System.Net.WebRequestMethods
''' <summary>
''' Shared helpers for the TorvalorSystem.accdb file, which is expected in the application's startup
''' folder.
''' </summary>
Public Class Aplicacao


    Public Shared Sub INICIALIZAR_A_CONEXAO21()

    End Sub

    ''' <summary>
    ''' Tests whether the database can be opened by calling Open and then Close. Any exception
    ''' raised there, such as a missing file or an unregistered provider, is caught and turned into
    ''' False instead of being passed to the caller.
    ''' </summary>
    Public Shared Function EXISTE_A_CONEXAO_COM_O_ACCESS() As Boolean
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        ' The path is joined with a forward slash. A startup folder of C:\Torvalor gives
        ' C:\Torvalor/TorvalorSystem.accdb, which Windows accepts as a file path.
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Try
            Cx.Open()
            Cx.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Puts the given path into the ACE OLEDB 12.0 connection format. For D:\dados\x.accdb it
    ''' returns Provider='Microsoft.ACE.OLEDB.12.0';Data Source='D:\dados\x.accdb'. Because the path
    ''' is wrapped in single quotes, it may contain spaces.
    ''' </summary>
    Public Shared Function CRIAR_STRING_DE_CONEXAO(ByVal CaminhoCompleto50 As String) As String
        Dim ConnectionString As String
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto50 & "'"
        Return ConnectionString
    End Function
    ''' <summary>
    ''' Gives the same string that CRIAR_STRING_DE_CONEXAO gives for TorvalorSystem.accdb in the
    ''' startup folder.
    ''' </summary>
    Public Shared Function CRIAR_STRING_DE_CONEXAO_RAIZ() As String
        Dim CaminhoCompleto, ConnectionString As String
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"

        Return ConnectionString
    End Function
    Public Shared Function O_CHILCAT_TA_EM_DIA_ate_vai_assinar() As String
        Return Nothing
    End Function
    ''' <summary>
    ''' Writes Valor into the row whose Nome matches and returns True only when exactly one row
    ''' changed. An unknown Nome writes nothing and returns False. When several rows share the Nome,
    ''' all of them are updated but the result is still False. A null name or value is sent as an
    ''' empty string.
    ''' </summary>
    Public Shared Function ACTUALIZAR_UMA_VARIAVEL_STRING_DO_SISTEMA(ByVal Nome_da_Variavel50 As String, ByVal Valor50 As String) As Boolean
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Dim Dr As OleDbDataReader
        Dim RecordsAffected As Integer
        ' Open is called before the Try, so a failure to open is raised without the Finally
        ' running. Once the connection is open, the Finally closes it even if the update throws.
        Cx.Open()
        Try
        SqlString = "UPDATE VariaveisDeSistema SET Valor = ? WHERE Nome = ?"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        ' OleDb binds ? placeholders by position, not by name. Valor must therefore be added
        ' before Nome to match the order of the ? marks in the SQL text.
        Cmd.Parameters.AddWithValue("@Valor", If(Valor50, ""))
        Cmd.Parameters.AddWithValue("@Nome", If(Nome_da_Variavel50, ""))
        Dr = Cmd.ExecuteReader()
        RecordsAffected = Dr.RecordsAffected
        Finally
        Cx.Close()
        End Try
        If RecordsAffected = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs the same update as ACTUALIZAR_UMA_VARIAVEL_STRING_DO_SISTEMA, but takes the value as
    ''' Object. Concatenating it with an empty string turns Nothing into an empty string and a
    ''' number such as 42 into "42".
    ''' </summary>
    Public Shared Function ACTUALIZAR_UMA_VARIAVEL_BIG_STRING_DO_SISTEMA(ByVal Nome_da_Variavel50 As String, ByVal Valor50 As Object) As Boolean
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Dim Dr As OleDbDataReader
        Dim RecordsAffected As Integer
        Cx.Open()
        Try
        SqlString = "UPDATE VariaveisDeSistema SET Valor = ? WHERE Nome = ?"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@Valor", Valor50 & "")
        Cmd.Parameters.AddWithValue("@Nome", If(Nome_da_Variavel50, ""))
        Dr = Cmd.ExecuteReader()
        RecordsAffected = Dr.RecordsAffected
        Finally
        Cx.Close()
        End Try
        If RecordsAffected = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes every row of the named table. It returns True whenever the DELETE runs without an
    ''' exception, including when the table was already empty. A failure throws rather than
    ''' returning False.
    ''' </summary>
    Public Shared Function ZERRAR_UMA_TABELA(ByVal NomeTabela50 As String) As Boolean
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Dim Dr As OleDbDataReader
        Dim RecordsAffected As Integer
        Cx.Open()
        Try
        ' A table name cannot be passed as an OleDb parameter, so the name goes into the SQL text
        ' exactly as given. The caller must pass the name of an existing table.
        SqlString = "DELETE FROM " & NomeTabela50 & ""
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader()
        RecordsAffected = Dr.RecordsAffected
        Finally
        Cx.Close()
        End Try


        Return True

    End Function
    ''' <summary>
    ''' Returns the Valor stored under the given Nome. If no row matches, GetString throws because
    ''' the reader has no current row. A Null Valor also makes GetString throw. In both cases the
    ''' Finally still closes the connection.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DE_UMA_VARIAVEL_DO_SISTEMA(ByVal Nome_da_Variavel50 As String) As String
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Dim Dr As OleDbDataReader
        Cx.Open()
        SqlString = "SELECT Valor FROM VariaveisDeSistema WHERE Nome = ?"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@Nome", If(Nome_da_Variavel50, ""))
        Dim Valor As String
        Try
        Dr = Cmd.ExecuteReader
        Dr.Read()
        Valor = Dr.GetString(0)
        Finally
        Cx.Close()
        End Try
        Return Valor
    End Function

    ''' <summary>
    ''' Reads the value stored under the Nome CodigoDoMomento. It throws in the same cases as
    ''' BUSCAR_VALOR_DE_UMA_VARIAVEL_DO_SISTEMA.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_DO_MOMENTO() As String
        Dim CodigoDoMomento As String
        CodigoDoMomento = BUSCAR_VALOR_DE_UMA_VARIAVEL_DO_SISTEMA("CodigoDoMomento")
        Return CodigoDoMomento
    End Function
    ''' <summary>
    ''' Returns the number of rows in the named table, or 0 when it is empty. As in
    ''' ZERRAR_UMA_TABELA, the table name is placed directly into the SQL text.
    ''' </summary>
    Public Shared Function CONTAR_REGISTOS_EMUMA_TABELA(ByVal NomeTabela50 As String) As Integer
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Dim Dr As OleDbDataReader
        Cx.Open()
        SqlString = "SELECT count(*) FROM " & NomeTabela50 & ""
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader
        Dr.Read()
        Dim Count As Integer
        Count = Dr.Item(0)
        Cx.Close()
        Return Count
    End Function
    Public Shared Function BUSCAR_CAMINHO_DO_SERVIDOR() As String
        Return Nothing
    End Function
    ''' <summary>
    ''' With no declared return type, this function returns Object. It gives the raw Valor of the
    ''' VariaveisDeSistema row named MyNsabiYeto when E_a_Publica50 is True, and the row named
    ''' MyNsabi otherwise. A Null field comes back as DBNull rather than Nothing.
    ''' </summary>
    Public Shared Function BUSCAR_NSABIYA_MONO(ByVal E_a_Publica50 As Boolean)
        Dim CaminhoCompleto, ConnectionString, SqlString As String
        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        CaminhoCompleto = Application.StartupPath + "/TorvalorSystem.accdb"
        ConnectionString = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto & "'"
        Cx.ConnectionString = ConnectionString
        Dim Dr As OleDbDataReader
        Cx.Open()
        Dim Nome As String
        Nome = "MyNsabi"
        If E_a_Publica50 = True Then
            Nome = "MyNsabiYeto"
        End If
        SqlString = "SELECT Valor FROM VariaveisDeSistema WHERE Nome = '" & Nome & "'"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader
        Dr.Read()
        Dim NsabiHash As Object
        NsabiHash = Dr.Item(0)
        Cx.Close()
        Return NsabiHash
    End Function
End Class
