' Updates and checks the application series code stored for each document type in
' tb100TiposDocAGT, over OLE DB. Each method opens its own connection from the string passed in
' and binds values to positional ? placeholders. The Finally block closes the reader and disposes
' the connection and command even when the query throws. The two updates judge success from the
' reader's RecordsAffected, while the check reads a COUNT.
Imports System.Data.OleDb

Public Class TiposDeDocumentos19
    ''' <summary>
    ''' Sets the series for one document type. The series parameter is added before the type code
    ''' because the values bind in order, first to the SET ? and then to the WHERE ?. It returns
    ''' True only when exactly one row changed. An unknown code (0 rows) or a code shared by several
    ''' rows gives False.
    ''' </summary>
    Public Shared Function ACTUALIZAR_SERIE_DETE_TIPO(St50 As String, IdTipoDoc50 As String, Serie50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Nothing
        Try


        Dim WHERE As String = " WHERE CodigoTipoDocumento = ?"
        Dim CMD_TXT As String = "UPDATE tb100TiposDocAGT SET CodigoSerieAplicacao = ?" & WHERE & ""
        Comando.CommandText = CMD_TXT
        Comando.Parameters.AddWithValue("@Serie", If(Serie50, ""))
        Comando.Parameters.AddWithValue("@IdTipoDoc", If(IdTipoDoc50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader
        Dim RecordsAfected As Integer = Leitor.RecordsAffected
        Conexao.Close()
        If RecordsAfected = 1 Then
            Return True
        Else
            Return False
        End If
        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Conexao.Dispose()
            Comando.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Has no WHERE clause, so every document type gets the same series. An empty table changes 0
    ''' rows and gives False.
    ''' </summary>
    Public Shared Function ACTUALIZAR_SERIE_DE_TODOS_TIPO(St50 As String, Serie50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Nothing
        Try
        Dim CMD_TXT As String = "UPDATE tb100TiposDocAGT SET CodigoSerieAplicacao = ?"
        Comando.CommandText = CMD_TXT
        Comando.Parameters.AddWithValue("@Serie", If(Serie50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader
        Dim RecordsAfected As Integer = Leitor.RecordsAffected
        Conexao.Close()

        If RecordsAfected > 0 Then
            Return True
        Else
            Return False
        End If
        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Conexao.Dispose()
            Comando.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' True when the given document type has a series other than '', 'Vazio' or 'VAZIO'.
    ''' </summary>
    Public Function ESTE_TIPO_DE_DOCUMENTO_TEM_SERIE_EM_DIA(St50 As String, CodigoTipoDOc50 As String) As Boolean

        ' Unlike the two updates, this is an instance method, so callers need an object. COUNT
        ' skips NULL values, and NULL never satisfies <>. A type whose series is NULL therefore
        ' counts as having none, and so does a type code that is not in the table.
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Nothing
        Try
        Dim WHERE As String = " WHERE CodigoSerieAplicacao <> 'Vazio' AND CodigoSerieAplicacao <> '' AND CodigoSerieAplicacao <> 'VAZIO' AND CodigoTipoDocumento = ?"
        Dim CMD_TXT As String = "SELECT COUNT(CodigoSerieAplicacao) FROM tb100TiposDocAGT" & WHERE & ""
        Comando.CommandText = CMD_TXT
        Comando.Parameters.AddWithValue("@IdTipoDoc", If(CodigoTipoDOc50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader
        Leitor.Read()
        Dim Existe As Integer = Leitor.Item(0)
        Conexao.Close()
        If Existe > 0 Then
            Return True
        Else
            Return False
        End If
        Finally
            If Leitor IsNot Nothing Then Leitor.Close()
            Conexao.Dispose()
            Comando.Dispose()
        End Try
    End Function

End Class
