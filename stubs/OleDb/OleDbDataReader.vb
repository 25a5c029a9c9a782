' Stand-in for System.Data.OleDb's OleDbDataReader (Access through the ACE OLEDB provider), which Mono
' cannot run: it reads the rows of the SQLite reader behind it, with the members that the code calls.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly Leitor As SqliteDataReader
        Private ReadOnly Consulta As Boolean

        Friend Sub New(leitor As SqliteDataReader, consulta As Boolean)
            Me.Leitor = leitor
            Me.Consulta = consulta
        End Sub

        ''' <summary>The rows that an INSERT, UPDATE or DELETE changed; -1 for a SELECT, as with Access.</summary>
        Public ReadOnly Property RecordsAffected As Integer
            Get
                Return If(Consulta, -1, Leitor.RecordsAffected)
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                If Not NaLinha Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return Leitor.GetValue(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(nome As String) As Object
            Get
                If Not NaLinha Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return Leitor.GetValue(Leitor.GetOrdinal(nome))
            End Get
        End Property

        Private NaLinha As Boolean

        Public Function Read() As Boolean
            NaLinha = Leitor.Read()
            Return NaLinha
        End Function

        Public Function GetValue(i As Integer) As Object
            Return Leitor.GetValue(i)
        End Function

        Public Function GetString(i As Integer) As String
            Return Leitor.GetString(i)
        End Function

        Public Function GetInt32(i As Integer) As Integer
            Return Leitor.GetInt32(i)
        End Function

        Public Function GetBoolean(i As Integer) As Boolean
            Return Leitor.GetBoolean(i)
        End Function

        Public Function GetDouble(i As Integer) As Double
            Return Leitor.GetDouble(i)
        End Function

        Public Function GetDateTime(i As Integer) As Date
            Return Leitor.GetDateTime(i)
        End Function

        Public Function IsDBNull(i As Integer) As Boolean
            Return Leitor.IsDBNull(i)
        End Function

        Public Sub Close()
            Leitor.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
