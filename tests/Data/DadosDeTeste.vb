Imports System.Globalization
Imports System.Threading
Imports Mono.Data.Sqlite

' Helpers of the data tests (the database itself comes from BaseDeTeste.CRIAR_BASE_DE_DADOS): a
' statement run beside the program, and the culture the program was written for.
Friend Module DadosDeTeste

    ''' <summary>Runs a statement with its "?" values on the database file of the connection string.</summary>
    Function Executar(conexao As String, sql As String, ParamArray valores As Object()) As Object
        Using cn As New SqliteConnection("Data Source=" & conexao.Split("'"c)(3)), comando = New SqliteCommand(sql, cn)
            cn.Open()
            For Each valor In valores
                comando.Parameters.Add(New SqliteParameter With {.Value = valor})
            Next
            Return comando.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Sets the program's culture (decimal comma, dd/MM/yyyy) on this thread and gives back the one it had.</summary>
    Function CulturaDoPrograma() As CultureInfo
        Dim anterior = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-PT")
        Return anterior
    End Function
End Module
