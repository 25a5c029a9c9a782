' Stand-in for the ADOX COM library (Microsoft ADO Extensions), which Mono cannot load.
' Only the members that 012 Ficheiro.vb calls: Catalog.Create, which creates the empty database
' file named in Data Source (an empty file is an empty SQLite database for the OleDb stand-in) and
' leaves the connection to it open in ActiveConnection, which the caller closes.
Namespace Global.ADOX
    Friend Class Catalog
        Public ActiveConnection As System.Data.OleDb.OleDbConnection

        Public Sub Create(ConnectionString As String)
            Dim Ficheiro = System.Text.RegularExpressions.Regex.Match(ConnectionString, "Data Source=([^;]*)").Groups(1).Value
            System.IO.File.Create(Ficheiro).Dispose()
            ActiveConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
            ActiveConnection.Open()
        End Sub
    End Class
End Namespace
