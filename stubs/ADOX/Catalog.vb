' Stand-in for the ADOX COM library (Microsoft ADO Extensions), which Mono cannot load.
' Only the member that 012 Ficheiro.vb calls: Catalog.Create, which creates the database file
' named in Data Source through the OleDb stand-in.
Namespace Global.ADOX
    Friend Class Catalog
        Public Sub Create(ConnectionString As String)
            Using Ligacao As New System.Data.OleDb.OleDbConnection(ConnectionString)
                Ligacao.Open()
            End Using
        End Sub
    End Class
End Namespace
