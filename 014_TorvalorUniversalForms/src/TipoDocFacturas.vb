''' <summary>
''' Reads document-type records from the TbTiposDocumentos table over OLE DB. Each shared function
''' opens its own connection from the connection string it is given, runs one query, and closes that
''' connection before returning. LISTAR_TODOS_TIPOS first selects the codes of non-excluded types
''' and then calls BUSCAR_UM_TIPO_DE_DOCUMENTO for each code, so a second connection is opened while
''' the first reader is still open. The code and designation lookups return Nothing when no row
''' matches, and the Nome property is filled from the Designacao column.
''' </summary>
Public Class TipoDocFacturas
    Public Property NumeroOrdem As Integer
    Public Property CodigoTipoDocumento As String
    Public Property Nome As String
    Public Property Apelido As String
    Public Property Comentario As String
    Public Property Excluido As Boolean

    ''******************************************************************************************************************************************
    Public Shared Function BUSCAR_UM_TIPO_DE_DOCUMENTO(St50 As String, CodigoTipo50 As String) As TipoDocFacturas
        ''Creating connection to database
        Dim conn_F As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        ''Creating the command object
        Dim comm_F As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        ''Listing of field to be found
        Dim ListaOfCampos As String
        Dim A As String
        Dim readerF As System.Data.OleDb.OleDbDataReader
        Dim T As TipoDocFacturas
        ''connecting to the Database
        conn_F.ConnectionString = St50

        conn_F.Open()
        ListaOfCampos = "CodigoTipoDocumento, Designacao, Apelido, Comentario, Excluido"

        Dim Condicao_Busca As String
        ' OLE DB binds "?" placeholders by position, not by name, so the single AddWithValue below
        ' supplies this value.
        Condicao_Busca = " WHERE " & "CodigoTipoDocumento" & " = ?"
        A = "SELECT " & ListaOfCampos & " FROM " & "TbTiposDocumentos" & Condicao_Busca & ""
        ''executing the command
        comm_F.CommandText = A
        comm_F.CommandType = CommandType.Text
        comm_F.Connection = conn_F
        ' A Nothing code is sent as an empty string, so the parameter always has a value and the
        ' query runs normally.
        comm_F.Parameters.AddWithValue("?", If(CodigoTipo50, String.Empty))
        readerF = comm_F.ExecuteReader

        ''retrieving the collection of documents
        If Not readerF.Read() Then
            conn_F.Close()
            Return Nothing
        End If
        T = New TipoDocFacturas
        ' NumeroOrdem is set to 1 for every record built here and does not reflect the record's
        ' position in any list.
        T.NumeroOrdem = 1

        ' Columns are read by their index in ListaOfCampos: 0 is the code, 1 is Designacao (stored
        ' in Nome), 2 is Apelido, 3 is Comentario and 4 is Excluido. Assigning DBNull to a String
        ' property raises a cast error instead of giving Nothing.
        T.CodigoTipoDocumento = readerF(0)

        T.Nome = readerF(1)
        T.Apelido = readerF(2)
        T.Comentario = readerF(3)
        T.Excluido = readerF(4)

        ''closing the connection
        conn_F.Close()
        Return T
    End Function

    Public Shared Function LISTAR_TODOS_TIPOS(St50 As String) As List(Of TipoDocFacturas)
        ''Creating connection to database
        Dim conn_F As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        ''Creating the command object
        Dim comm_F As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand

        ''connecting to the Database
        conn_F.ConnectionString = St50
        conn_F.Open()

        ''Declaring the query string
        Try
        ' Only rows not marked Excluido are selected, ordered by Designacao, so the result list
        ' follows alphabetical designation order.
        comm_F.CommandText = "SELECT CodigoTipoDocumento FROM TbTiposDocumentos where Excluido = False ORDER BY Designacao"

        comm_F.CommandType = CommandType.Text
        comm_F.Connection = conn_F
        Dim reader As System.Data.OleDb.OleDbDataReader = comm_F.ExecuteReader
        Dim ListaOfTipos As New List(Of TipoDocFacturas)
        ''retrieving the collection of documents
        While reader.Read()
            ' GetString requires a non-null code; a DBNull value here throws an exception.
            Dim Design As String = reader.GetString(0)
            Dim T As New TipoDocFacturas
            ' Each code triggers a separate full lookup with its own connection. If that lookup
            ' finds no row, Nothing is added to the list in that position.
            T = BUSCAR_UM_TIPO_DE_DOCUMENTO(St50, Design)
            ListaOfTipos.Add(T)
        End While
        ' The Finally block runs after this Return, and also after any exception, so the outer
        ' connection is always closed.
        Return ListaOfTipos
        Finally
        ''closing the connection
        conn_F.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the code of the first row whose Designacao equals the argument. This lookup does not
    ''' filter on Excluido, so excluded types are found too.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(St50 As String, Designacao50 As String) As String
        ''Creating connection to database
        Dim conn_F As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        ''Creating the command object
        Dim comm_F As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        ''Declaring the query string
        Dim QueryString As String
        ''connecting to the Database
        conn_F.ConnectionString = St50
        conn_F.Open()
        QueryString = "SELECT CodigoTipoDocumento" & " FROM " & "TbTiposDocumentos WHERE " & "Designacao" & " = ?"
        ''executing the command
        comm_F.CommandText = QueryString
        comm_F.CommandType = CommandType.Text
        comm_F.Connection = conn_F
        comm_F.Parameters.AddWithValue("?", If(Designacao50, String.Empty))
        Dim reader As System.Data.OleDb.OleDbDataReader = comm_F.ExecuteReader
        If Not reader.Read() Then
            conn_F.Close()
            Return Nothing
        End If
        Dim Design As String = reader(0)
        ''closing the connection
        conn_F.Close()
        Return Design
    End Function

    ''' <summary>
    ''' This is the reverse of BUSCAR_CODIGO_POR_DESIGNACAO: it maps a code to its designation and
    ''' returns Nothing when no row matches.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO(St50 As String, CodigoTipoDoc50 As String) As String
        ''Creating connection to database
        Dim conn_F As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        ''Creating the command object
        Dim comm_F As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        ''Declaring the query string
        Dim QueryString As String
        ''connecting to the Database
        conn_F.ConnectionString = St50
        conn_F.Open()
        QueryString = "SELECT Designacao" & " FROM " & "TbTiposDocumentos WHERE " & "CodigoTipoDocumento" & " = ?"
        ''executing the command
        comm_F.CommandText = QueryString
        comm_F.CommandType = CommandType.Text
        comm_F.Connection = conn_F
        comm_F.Parameters.AddWithValue("?", If(CodigoTipoDoc50, String.Empty))
        Dim reader As System.Data.OleDb.OleDbDataReader = comm_F.ExecuteReader
        If Not reader.Read() Then
            conn_F.Close()
            Return Nothing
        End If
        Dim Design As String = reader(0)
        ''closing the connection
        conn_F.Close()
        Return Design
    End Function

    ''' <summary>
    ''' Uses the same Excluido filter and Designacao ordering as LISTAR_TODOS_TIPOS, but returns
    ''' only the designation strings and does no per-row lookups.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(St50 As String) As List(Of String)
        ''Creating connection to database
        Dim conn_F As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        ''Creating the command object
        Dim comm_F As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand

        ''connecting to the Database
        conn_F.ConnectionString = St50
        conn_F.Open()

        ''Declaring the query string
        comm_F.CommandText = "SELECT Designacao FROM TbTiposDocumentos where Excluido = False ORDER BY Designacao"

        comm_F.CommandType = CommandType.Text
        comm_F.Connection = conn_F
        Dim reader As System.Data.OleDb.OleDbDataReader = comm_F.ExecuteReader
        Dim ListaOfTipos As New List(Of String)
        ''retrieving the collection of documents
        While reader.Read()
            Dim Design As String = reader.GetString(0)
            ListaOfTipos.Add(Design)
        End While
        ''closing the connection
        conn_F.Close()
        Return ListaOfTipos
    End Function
End Class
