''' <summary>
''' Marks one sale as cancelled ('A') in tb03VendasMercadoria over OleDb, storing the reason, the
''' user and the current time. It returns True only when exactly one row was changed.
''' </summary>
Public Class Venda

    Public Shared Function ANULAR_VENDA(St50 As String, Username50 As String, IdVenda50 As String, Motivo50 As String) As Boolean
        Dim Agora As Date = Now
        Dim Conn As New OleDb.OleDbConnection
        Dim Comm As New OleDb.OleDbCommand
        Dim myReader As OleDb.OleDbDataReader = Nothing
        Conn.ConnectionString = St50
        Dim introde As Integer

        Try
        Conn.Open()

        Dim Set01 As String = ""
        Dim Set02 As String = ""
        Dim Set03 As String = ""
        Dim Set04 As String = ""

        Set01 = "EstadoDoDocumento = 'A', DataDaUltimaModificacao = '" & Agora & "',"
        Set02 = "MotivoDaAlteracaoDoEstado = ?, UsernameDoModificador = ?"
        Set03 = ""
        Set04 = ""
        Dim Sets As String = Set01 & Set02 & Set03 & Set04

        Dim SQL As String = "UPDATE tb03VendasMercadoria SET " & Sets & " WHERE CodigoVenda = ?"
        Comm.CommandText = SQL
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conn
        ' OleDb binds these by position, not by name, so they must stay in the order of the ?
        ' marks: reason, user, sale code. Nothing is passed as an empty string.
        Comm.Parameters.AddWithValue("@Motivo", If(Motivo50, ""))
        Comm.Parameters.AddWithValue("@Username", If(Username50, ""))
        Comm.Parameters.AddWithValue("@IdVenda", If(IdVenda50, ""))
        myReader = Comm.ExecuteReader()
        introde = myReader.RecordsAffected
        Finally
            If myReader IsNot Nothing Then myReader.Close()
            Conn.Close()
        End Try

        ' If no sale has that code, zero rows change and the result is False, as it is for any
        ' count other than one.
        If introde = 1 Then 'VERIFICAMOS SE A ALTERAÇÃO FOI FEITA
            Return True
        Else
            Return False
        End If

    End Function
End Class
