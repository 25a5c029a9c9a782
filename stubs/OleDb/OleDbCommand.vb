' Stand-in for System.Data.OleDb's OleDbCommand and its parameters (Access through the ACE OLEDB
' provider), which Mono cannot run. The Access SQL is turned into SQLite SQL by SqlDoAccess and run on
' the connection's shared SQLite connection. Parameters bind by position, in the order they were
' added; their names are ignored, as OLE DB does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection
        Private ReadOnly Transacao As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, Optional transaction As OleDbTransaction = Nothing)
            CommandText = cmdText
            Me.Connection = connection
            Transacao = transaction
        End Sub

        ''' <summary>Also runs INSERT, UPDATE and DELETE; the reader's RecordsAffected tells how many rows changed.</summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim comando = Preparar()
            Return New OleDbDataReader(comando.ExecuteReader(), SqlDoAccess.EhConsulta(comando.CommandText))
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Preparar().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Preparar().ExecuteScalar()
        End Function

        Private Function Preparar() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The command needs an open connection.")
            Dim valores As New List(Of Object)
            Dim comando = New SqliteCommand(SqlDoAccess.Traduzir(CommandText, Connection.Ligacao, Parameters, valores), Connection.Ligacao)
            If Transacao IsNot Nothing Then comando.Transaction = Transacao.Interna
            For Each valor In valores
                comando.Parameters.Add(New SqliteParameter With {.Value = valor})
            Next
            Return comando
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Friend Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType
        Public Property Value As Object
    End Class

    Friend Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim parametro As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            MyBase.Add(parametro)
            Return parametro
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Dim parametro As New OleDbParameter With {.ParameterName = parameterName, .OleDbType = oleDbType}
            MyBase.Add(parametro)
            Return parametro
        End Function
    End Class

    ''' <summary>The OLE DB types that the code names; Date makes the value a date whatever the column.</summary>
    Friend Enum OleDbType
        Empty
        [Date]
        VarChar
        VarWChar
    End Enum
End Namespace
