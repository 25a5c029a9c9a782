' Stand-in for System.Data.OleDb's OleDbConnection (Access through the ACE OLEDB provider), which
' Mono cannot run. The .accdb file named by "Data Source" is a SQLite database file, opened through
' Mono.Data.Sqlite. Every OleDbConnection on the same file, in every part of the program, shares one
' SQLite connection, so a write while another reader is still open works as it did with Access;
' Open and Close only mark this object open or closed.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Public ReadOnly Property State As ConnectionState = ConnectionState.Closed
        Friend Ligacao As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>The file named by Data Source, quoted or not; a missing file is an error, as with Access.</summary>
        Public Sub Open()
            Dim m = Regex.Match(If(ConnectionString, ""), "Data Source\s*=\s*(?:'([^']*)'|""([^""]*)""|([^;]*))", RegexOptions.IgnoreCase)
            Dim ficheiro = (m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value).Trim()
            If ficheiro = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            If Not File.Exists(ficheiro) Then Throw New FileNotFoundException("Could not find file '" & ficheiro & "'.", ficheiro)
            Ligacao = LigacaoPartilhada(Path.GetFullPath(ficheiro))
            _State = ConnectionState.Open
        End Sub

        Public Sub Close()
            _State = ConnectionState.Closed
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Ligacao.BeginTransaction())
        End Function

        ''' <summary>"Tables" or "Columns", restricted by {catalog, schema, table, type or column}.</summary>
        Public Function GetSchema(colecao As String, Optional restricoes As String() = Nothing) As DataTable
            Return Esquema(String.Equals(colecao, "Columns", StringComparison.OrdinalIgnoreCase), restricoes)
        End Function

        Public Function GetOleDbSchemaTable(esquema As Guid, restricoes As Object()) As DataTable
            Return Me.Esquema(esquema = OleDbSchemaGuid.Columns, restricoes)
        End Function

        Private Function Esquema(colunas As Boolean, restricoes As Object()) As DataTable
            Dim filtro = Function(i As Integer) If(restricoes IsNot Nothing AndAlso restricoes.Length > i AndAlso restricoes(i) IsNot Nothing, CStr(restricoes(i)), Nothing)
            Dim tabela = New DataTable(If(colunas, "Columns", "Tables"))
            tabela.Columns.Add("TABLE_NAME")
            tabela.Columns.Add(If(colunas, "COLUMN_NAME", "TABLE_TYPE"))
            If Not colunas AndAlso filtro(3) IsNot Nothing AndAlso filtro(3).ToUpperInvariant() <> "TABLE" Then Return tabela
            For Each nome In SqlDoAccess.Tabelas(Ligacao)
                If filtro(2) IsNot Nothing AndAlso Not String.Equals(nome, filtro(2), StringComparison.OrdinalIgnoreCase) Then Continue For
                If Not colunas Then
                    tabela.Rows.Add(nome, "TABLE")
                    Continue For
                End If
                For Each coluna In SqlDoAccess.Colunas(Ligacao, nome).Keys
                    If filtro(3) Is Nothing OrElse String.Equals(coluna, filtro(3), StringComparison.OrdinalIgnoreCase) Then tabela.Rows.Add(nome, coluna)
                Next
            Next
            Return tabela
        End Function

        ''' <summary>
        ''' One open SQLite connection per file for the whole process. Each part compiles its own copy of
        ''' this class, so the list is kept in the AppDomain, where every part finds the same one.
        ''' </summary>
        Private Shared Function LigacaoPartilhada(ficheiro As String) As SqliteConnection
            SyncLock GetType(SqliteConnection)
                Dim lista = TryCast(AppDomain.CurrentDomain.GetData("OleDb.Sqlite"), Dictionary(Of String, SqliteConnection))
                If lista Is Nothing Then
                    lista = New Dictionary(Of String, SqliteConnection)
                    AppDomain.CurrentDomain.SetData("OleDb.Sqlite", lista)
                End If
                Dim cn As SqliteConnection = Nothing
                If Not lista.TryGetValue(ficheiro, cn) Then
                    SqliteFunction.RegisterFunction(GetType(FuncaoCDATE))
                    cn = New SqliteConnection("Data Source=" & ficheiro)
                    cn.Open()
                    lista(ficheiro) = cn
                End If
                Return cn
            End SyncLock
        End Function
    End Class

    ''' <summary>Access's CDATE(): a date written as ISO text or with the current culture, given back as ISO text.</summary>
    <SqliteFunction(Name:="CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FuncaoCDATE
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            Dim data As Date
            If TypeOf args(0) Is Date Then Return CDate(args(0)).ToString(SqlDoAccess.FormatoData, Globalization.CultureInfo.InvariantCulture)
            If TypeOf args(0) Is String AndAlso SqlDoAccess.LerData(CStr(args(0)), data) Then Return data.ToString(SqlDoAccess.FormatoData, Globalization.CultureInfo.InvariantCulture)
            Return DBNull.Value
        End Function
    End Class

    Friend Class OleDbTransaction
        Friend ReadOnly Interna As SqliteTransaction

        Friend Sub New(interna As SqliteTransaction)
            Me.Interna = interna
        End Sub

        Public Sub Commit()
            Interna.Commit()
        End Sub

        Public Sub Rollback()
            Interna.Rollback()
        End Sub
    End Class

    Friend NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("00000000-0000-0000-0000-000000000001")
        Public Shared ReadOnly Columns As New Guid("00000000-0000-0000-0000-000000000002")
    End Class
End Namespace
