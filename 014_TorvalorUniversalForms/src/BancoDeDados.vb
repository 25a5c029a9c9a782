''' <summary>
''' Questions about the structure of a client database.
''' </summary>
Public Class BancoDeDados

    Public Shared Function ESTE_ATRIBUTO_EXISTE_NESTA_TABELA(ByVal StConecao50 As String, ByVal Atributo50 As String, ByVal Tabela50 As String) As Boolean
        Using cnx As New OleDb.OleDbConnection(StConecao50)
            cnx.Open()
            Return cnx.GetSchema("Columns", New String() {Nothing, Nothing, Tabela50, Atributo50}).Rows.Count > 0
        End Using
    End Function

End Class
