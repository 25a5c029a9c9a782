Imports System.Data.OleDb
''' <summary>
''' Counts clients registered between two dates for each province and returns the busiest provinces
''' as a list. LISTAR opens a connection, runs one grouped, parameterized query, and turns each row
''' into a new instance holding a province code and its client count. The connection is closed in
''' Finally whether reading succeeds or throws.
''' </summary>
Public Class EstatisticaClientes
    Public NomroProvincia As String
    Public Quantidade As Integer
    Public Shared Function LISTAR(ByVal Data_Inicio50 As Date, ByVal DataFim50 As Date, ByVal TopBairros50 As Integer) As List(Of EstatisticaClientes)
        Dim Conecxao_local50 As New OleDbConnection
        Dim Comando_local50 As New OleDbCommand
        Conecxao_local50.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Conecxao_local50.Open()
        Try
        Dim Reader_local50 As OleDbDataReader
        ' Both bounds are inclusive, but the dates are passed as midnight, so any times later on
        ' the end date fall outside.
        Dim Criterio_local50 As String = " WHERE DataRegisto >= ? AND DataRegisto <= ?"

        Dim Campos_local50 As String = "CodigoProvincia, COUNT(CodigoCliente)"
        ' TOP limits how many province groups come back; ORDER BY the count keeps the provinces
        ' with the most clients.
        Dim CriteriaSQL_local50 As String = "SELECT TOP " & TopBairros50 & " " & Campos_local50 & " FROM tb01Clientes" & Criterio_local50 & " Group BY CodigoProvincia ORDER BY COUNT(CodigoCliente) DESC"

        Comando_local50.CommandText = CriteriaSQL_local50
        ' OleDb matches "?" placeholders by position, so the start date must be added before the
        ' end date.
        Comando_local50.Parameters.AddWithValue("?", Data_Inicio50.Date)
        Comando_local50.Parameters.AddWithValue("?", DataFim50.Date)
        Comando_local50.CommandType = CommandType.Text
        Comando_local50.Connection = Conecxao_local50
        Reader_local50 = Comando_local50.ExecuteReader
        Dim Lista_de_registos_local50 As New List(Of EstatisticaClientes)
        Dim Instancia_local50 As EstatisticaClientes
        While Reader_local50.Read
            Instancia_local50 = New EstatisticaClientes
            ' Holds the stored province code; clients with no province form a null group, which
            ' becomes an empty string.
            Instancia_local50.NomroProvincia = Convert.ToString(Reader_local50.Item(0))
            Instancia_local50.Quantidade = CInt(Reader_local50.Item(1))
            Lista_de_registos_local50.Add(Instancia_local50)
        End While
        ' Finally runs after Return, and no matching rows gives an empty list.
        Return Lista_de_registos_local50
        Finally
            Conecxao_local50.Close()
        End Try

    End Function
End Class
