Imports System.Data.OleDb
''' <summary>
''' Writes one Double into the DoubleDoMomento column of the VeriaveisDoMomento table, for the
''' connection string given, and reports whether exactly one row changed.
''' </summary>
Public Class Precos1
    '//USADO NO FOCO DE PREÇOS PARA PASSAGEM DE DADOS RAPIDA POR MEIO DE ESTÁTICAS
    Public Shared Function ACTUALIZAR_DOUBLE_DO_MOMENTO(ByVal St50 As String, ByVal Valor50 As Double) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = St50
        Dim NumeroDeRegistosAlterados As Integer
        Try
            Conexao.Open()
            ' With no WHERE clause, every row in the table gets the value.
            Dim strSql As String = "UPDATE VeriaveisDoMomento SET DoubleDoMomento = '" & Valor50 & "'"
            Comando.CommandText = strSql
            Comando.CommandType = CommandType.Text
            Comando.Connection = Conexao
            Dim leitorDeDados As OleDbDataReader = Comando.ExecuteReader
            ' RecordsAffected holds the UPDATE's changed-row count.
            NumeroDeRegistosAlterados = leitorDeDados.RecordsAffected
        Finally
            ' Runs even when Open or the query throws, and the exception still propagates.
            Conexao.Close()
            Comando.Dispose()
        End Try
        ' An empty table (0 rows) or several rows both give False.
        If NumeroDeRegistosAlterados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
