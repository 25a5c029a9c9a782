' Gathers helpers for the Access database TorvalorSystem.accdb in the application's startup
' folder: building ACE OLEDB connection strings, testing that the file opens, and reading,
' writing, counting or emptying rows. Most methods rebuild the same connection string, open a new
' OleDbConnection, run one command and close it, so no connection is shared between calls. System
' variables are stored as Nome/Valor rows in VariaveisDeSistema, and BUSCAR_CODIGO_DO_MOMENTO
' reads through the generic lookup.
Imports System.Data
Imports System.Data.OleDb
Imports Torvalor

Public Class Aplicacao

    Public Shared Sub INICIALIZAR_A_CONEXAO21()

    End Sub

    ''' <summary>
    ''' Any exception from Open, such as a missing file or an absent ACE provider, makes this return
    ''' False instead of propagating.
    ''' </summary>
    Public Shared Function EXISTE_A_CONEXAO_COM_O_ACCESS() As Boolean

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Try
            conn.Open()
            conn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Puts any full path into the same provider string used elsewhere; for example
    ''' C:\Dados\x.accdb gives Provider='Microsoft.ACE.OLEDB.12.0';Data Source='C:\Dados\x.accdb'.
    ''' </summary>
    Public Shared Function CRIAR_STRING_DE_CONEXAO(CaminhoCompleto50 As String) As String

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & CaminhoCompleto50 & "'"

        Return connString

    End Function

    Public Shared Function CRIAR_STRING_DE_CONEXAO_LOCAL() As String

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Return connString

    End Function

    Public Shared Function O_CHILCAT_TA_EM_DIA_ate_vai_assinar() As String
        Return Nothing
    End Function

    Public Shared Function ACTUALIZAR_UMA_VARIAVEL_STRING_DO_SISTEMA(Nome_da_Variavel50 As String, Valor50 As String) As Boolean

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Dim Cmd1 As String
        conn.Open()

        ' OleDb ignores parameter names and binds ? placeholders by position, so Valor must be
        ' added before Nome below.
        Cmd1 = "UPDATE VariaveisDeSistema SET Valor = ? WHERE Nome = ?"

        Dim Leitor As OleDbDataReader
        Dim rowsAffected As Integer

        cmd.CommandText = Cmd1
        cmd.Parameters.AddWithValue("@Valor", If(Valor50, ""))
        cmd.Parameters.AddWithValue("@Nome", If(Nome_da_Variavel50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Leitor = cmd.ExecuteReader
        rowsAffected = Leitor.RecordsAffected

        conn.Close()

        ' True only when exactly one row has that name; an unknown name gives False and leaves the
        ' table unchanged.
        If rowsAffected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same update as the string version, but it accepts any object; concatenating with an empty
    ''' string turns Nothing into an empty string and other values into text before binding.
    ''' </summary>
    Public Shared Function ACTUALIZAR_UMA_VARIAVEL_BIG_STRING_DO_SISTEMA(Nome_da_Variavel50 As String, Valor50 As Object) As Boolean

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Dim Cmd1 As String
        conn.Open()

        Cmd1 = "UPDATE VariaveisDeSistema SET Valor = ? WHERE Nome = ?"

        Dim Leitor As OleDbDataReader
        Dim rowsAffected As Integer

        cmd.CommandText = Cmd1
        cmd.Parameters.AddWithValue("@Valor", "" & Valor50)
        cmd.Parameters.AddWithValue("@Nome", If(Nome_da_Variavel50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Leitor = cmd.ExecuteReader
        rowsAffected = Leitor.RecordsAffected

        conn.Close()

        If rowsAffected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Deletes every row of the named table and returns True whenever the command runs, however
    ''' many rows were removed; errors from Open or the DELETE reach the caller.
    ''' </summary>
    Public Shared Function ZERRAR_UMA_TABELA(NomeTabela50 As String) As Boolean

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Dim Cmd1 As String
        conn.Open()

        ' The table name goes into the SQL as raw text, not as a parameter, so it must be the
        ' plain name of an existing table.
        Cmd1 = "DELETE FROM " & NomeTabela50 & ""

        Dim Leitor As OleDbDataReader
        Dim rowsAffected As Integer

        cmd.CommandText = Cmd1
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Leitor = cmd.ExecuteReader
        rowsAffected = Leitor.RecordsAffected

        conn.Close()

        Return True

    End Function

    ''' <summary>
    ''' Looks up one system variable by name and returns its Valor as text; if the name appears more
    ''' than once, the first row read wins.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DE_UMA_VARIAVEL_DO_SISTEMA(Nome_da_Variavel50 As String) As String

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Dim Cmd1 As String
        conn.Open()

        Cmd1 = "SELECT Valor FROM VariaveisDeSistema WHERE Nome = ?"

        Dim Leitor As OleDbDataReader

        cmd.CommandText = Cmd1
        cmd.Parameters.AddWithValue("@Nome", If(Nome_da_Variavel50, ""))
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Leitor = cmd.ExecuteReader
        Dim Valor As String = Nothing
        ' With no matching row, GetString has no current row and throws, and a null Valor throws
        ' on the cast; Finally still closes the connection before the exception reaches the
        ' caller.
        Try
            Leitor.Read()
            Valor = Leitor.GetString(0)
        Finally
            conn.Close()
        End Try

        Return Valor

    End Function

    Public Shared Function BUSCAR_CODIGO_DO_MOMENTO() As String

        Dim Valor As String
        Valor = BUSCAR_VALOR_DE_UMA_VARIAVEL_DO_SISTEMA("CodigoDoMomento")

        Return Valor

    End Function

    ''' <summary>
    ''' The table name is concatenated into the SQL here too, and count(*) without grouping always
    ''' yields one row, so the single Read reaches it; an empty table gives 0.
    ''' </summary>
    Public Shared Function CONTAR_REGISTOS_EMUMA_TABELA(NomeTabela50 As String) As Integer

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Dim Cmd1 As String
        conn.Open()

        Cmd1 = "SELECT count(*) FROM " & NomeTabela50 & ""

        Dim Leitor As OleDbDataReader

        cmd.CommandText = Cmd1
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Leitor = cmd.ExecuteReader
        Leitor.Read()
        Dim Valor As Integer
        Valor = CInt(Leitor.Item(0))

        conn.Close()

        Return Valor

    End Function

    ''' <summary>
    ''' Returns Nothing on every call.
    ''' </summary>
    Public Shared Function BUSCAR_CAMINHO_DO_SERVIDOR() As String

        Return Nothing

    End Function

    ''' <summary>
    ''' The flag picks the variable name: True reads MyNsabiYeto and False reads MyNsabi. The Valor
    ''' cell is returned unconverted, so a null column comes back as DBNull.
    ''' </summary>
    Public Shared Function BUSCAR_NSABIYA_MONO(E_a_Publica50 As Boolean) As Object

        Dim caminho As String = Application.StartupPath & "/TorvalorSystem.accdb"

        Dim connString As String = _
        "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & caminho & "'"

        Dim conn As New OleDbConnection
        Dim cmd As New OleDbCommand
        conn.ConnectionString = connString

        Dim Cmd1 As String
        conn.Open()

        Dim Valor As Object

        Dim Variavel As String = "MyNsabi"
        If E_a_Publica50 Then
            Variavel = "MyNsabiYeto"
        End If

        Cmd1 = "SELECT Valor FROM VariaveisDeSistema WHERE Nome = '" & Variavel & "'"

        Dim Leitor As OleDbDataReader

        cmd.CommandText = Cmd1
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        Leitor = cmd.ExecuteReader
        ' If the variable row is missing, Read finds no row and Item(0) throws.
        Leitor.Read()
        Valor = Leitor.Item(0)

        conn.Close()

        Return Valor

    End Function

End Class
