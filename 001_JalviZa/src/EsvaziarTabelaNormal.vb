' Empties a fixed set of tables in the database given by Navegacao.BUSCAR_STRING_DE_CONEXAO and
' counts how many deletes succeed. It also offers an instance helper that counts the rows in any
' table. LISTAR_TABELAS_GERAIS drives the work by passing each name to ESVAZIAR_UMA_TABELA, which
' opens its own connection for each call. An exception from any delete leaves the loop, so the
' tables after it in the list are not emptied.
Imports System.Data.OleDb

Public Class EsvaziarTabelaNormal
    Public Property Valor80 As Boolean


    Public Shared Function LISTAR_TABELAS_GERAIS() As Integer
        'Lista de todas as tabelas'
        Dim Lista As New List(Of String)
        ' Tables are emptied in this order. If all seven deletes succeed, the function returns 7.
        Lista.Add("tb05Diario")
        Lista.Add("tb00AnoEconomico")
        Lista.Add("tb12ContasBancarias")
        Lista.Add("tb02Funcionarios")
        Lista.Add("tb02PaginaLivroDePontos")
        Lista.Add("tb03Produtos")
        Lista.Add("tb00HistoricoLicenciamentos")


        ' Esvaziar Todas as Tabelas
        Dim QuantasTabelas As Integer = 0
        For Each Estatistica In Lista
            Dim A = ESVAZIAR_UMA_TABELA(Estatistica)
            If A = True Then
                QuantasTabelas += 1
            End If
        Next


        Return QuantasTabelas
    End Function
    Public Shared Function ESVAZIAR_UMA_TABELA(ByVal NomeDaTabela50 As String) As Boolean
        Dim MyConnection1 As OleDbConnection = New OleDbConnection
        Dim MyCommand1 As OleDbCommand = New OleDbCommand
        MyConnection1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim RecordAffected As Integer
        MyConnection1.Open()
        Try
            Dim MyData1 As OleDbDataReader
            Dim Str1 As String
            ' The table name goes into the SQL text as is, so it must be a plain table name. A
            ' DELETE without WHERE removes every row.
            Str1 = ("DELETE FROM " & NomeDaTabela50) & ""
            MyCommand1.CommandText = Str1
            MyCommand1.CommandType = CommandType.Text
            MyCommand1.Connection = MyConnection1
            MyData1 = MyCommand1.ExecuteReader
            ' For a DELETE, RecordsAffected is the number of rows removed. An already empty table
            ' gives 0, which still counts as success in the check below.
            RecordAffected = MyData1.RecordsAffected
            MyData1.Close()
        Finally
            MyConnection1.Close()
        End Try
        If RecordAffected >= 0 Then
            Return True
        Else
            Return False
        End If
    End Function
#Region "Calculos Estatisticos"
    Public Function QUANTOS_REGISTOS_TEM_ESTA_TABELA(ByVal StringDeConexao50 As String,
                                                          NomeDaTabela50 As String, NomeDaChave50 As String) As Integer
        Dim MyConnection1 As OleDbConnection = New OleDbConnection
        Dim MyCommand1 As OleDbCommand = New OleDbCommand
        MyConnection1.ConnectionString = StringDeConexao50
        Dim IDRegistos As Integer
        MyConnection1.Open()
        Try
            Dim MyData1 As OleDbDataReader
            Dim Str1 As String
            ' COUNT over a column counts only non-null values of that column, so passing a key
            ' that is never null gives the full row count.
            Str1 = ("select count(" & NomeDaChave50 & ") FROM " & NomeDaTabela50) & ""
            MyCommand1.CommandText = Str1
            MyCommand1.CommandType = CommandType.Text
            MyCommand1.Connection = MyConnection1
            MyData1 = MyCommand1.ExecuteReader

            MyData1.Read()
            IDRegistos = CInt(MyData1(0))
            MyData1.Close()
        Finally
            MyConnection1.Close()
        End Try
        Return IDRegistos
    End Function
#End Region
End Class
