' Computes the next sequential integer for a column by reading its MAX from a MySQL table and
' adding one. The connection string comes from ConectorAccess.CRIAR_STRING_DE_CONEXAO.
Imports MySql.Data.MySqlClient

Public Class BuscasMySql
    Public Shared Function BUSCAR_NOVA_NUMERACAO(Tabela50 As String, NomeAtributoInteiro50 As String) As Integer
        Dim Resultado As Integer = 0
        Dim strconn As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO()
        Using conn As New MySqlConnection(strconn)
        conn.Open()
        Dim sqlquery As String
        sqlquery = "MAX(" & NomeAtributoInteiro50 & ")" & " AS MaiorNumeracao"
        Dim NomeTabela As String = Tabela50
        Dim Omme As String = ""
        ' The table and column names are placed into the SQL text exactly as passed, so they must
        ' be valid identifiers for that table.
        Dim Consulta1 As String = "SELECT " & sqlquery & " FROM " & NomeTabela & Omme
        Dim selectcommand As MySqlCommand
        selectcommand = New MySqlCommand(Consulta1, conn)
        Dim MaiorValor As Object = selectcommand.ExecuteScalar()
        ' MAX over an empty table yields NULL, which ExecuteScalar returns as DBNull, so numbering
        ' starts at 1. With an existing maximum of 41, the result is 42.
        If MaiorValor IsNot DBNull.Value Then
            Dim MaiorNumero As Integer = Convert.ToInt32(MaiorValor)
            Resultado = MaiorNumero + 1
        Else
            Resultado = 1
        End If
        conn.Close()
        End Using
        Return Resultado
    End Function

End Class
