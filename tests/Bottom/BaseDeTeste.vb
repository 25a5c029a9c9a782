Imports Mono.Data.Sqlite

' Test helper: a company database (jalnevan) made from the shipped schema in a temporary folder,
' with the given rows, and the connection string the program uses for it.
Friend Module BaseDeTeste
    Function CRIAR_JALNEVAN(ParamArray Registos As String()) As String
        Dim Pasta = IO.Path.Combine(IO.Path.GetTempPath(), "jalviza-testes-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        Dim Ficheiro = IO.Path.Combine(Pasta, "jalnevan.accdb")
        Dim Esquema = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(BaseDeTeste).Assembly.Location), "../../../../001_JalviZa/src/BaseDeDados/jalnevan.sql")
        Using Ligacao As New SqliteConnection("Data Source=" & Ficheiro)
            Ligacao.Open()
            Using Comando = Ligacao.CreateCommand()
                Comando.CommandText = IO.File.ReadAllText(Esquema) & ";" & String.Join(";", Registos)
                Comando.ExecuteNonQuery()
            End Using
        End Using
        Return "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & Ficheiro & "'"
    End Function
End Module
