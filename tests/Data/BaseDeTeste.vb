Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports Mono.Data.Sqlite

' Test helper: a new database file made from a schema shipped in 001_JalviZa/src/BaseDeDados, in a
' temporary folder, and the culture the program was written for (decimal comma, dd/MM/yyyy dates).
Friend Module BaseDeTeste

    ''' <summary>The connection string, in the program's form, of a new database made from the schema.</summary>
    Function NovaBase(schema As String) As String
        Dim pasta = Path.Combine(Path.GetTempPath(), "jalviza-teste-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(pasta)
        Dim ficheiro = Path.Combine(pasta, Path.GetFileNameWithoutExtension(schema) & ".accdb")
        Dim texto = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(BaseDeTeste).Assembly.Location), "BaseDeDados", schema))
        Using cn As New SqliteConnection("Data Source=" & ficheiro), comando = cn.CreateCommand()
            cn.Open()
            comando.CommandText = texto
            comando.ExecuteNonQuery()
        End Using
        Return "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & ficheiro & "'"
    End Function

    ''' <summary>Runs a statement with its "?" values on the database file, beside the program.</summary>
    Function Executar(conexao As String, sql As String, ParamArray valores As Object()) As Object
        Dim ficheiro = conexao.Split("'"c)(3)
        Using cn As New SqliteConnection("Data Source=" & ficheiro), comando = New SqliteCommand(sql, cn)
            cn.Open()
            For Each valor In valores
                comando.Parameters.Add(New SqliteParameter With {.Value = valor})
            Next
            Return comando.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Sets the program's culture on this thread and gives back the one it had.</summary>
    Function CulturaDoPrograma() As CultureInfo
        Dim anterior = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-PT")
        Return anterior
    End Function
End Module
