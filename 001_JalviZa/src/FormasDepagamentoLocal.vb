' Reads payment-method rows from the tb100FormasDePgmto table over OLE DB, and also builds a small
' JSON text for one payment entry. Each lookup opens its own connection using
' Navegacao.BUSCAR_STRING_DE_CONEXAO, runs one SELECT, reads the first row and then closes the
' connection, so calls share no connection state. The three single-row lookups fill a
' FormasDepagamentoLocal by column position. The order of their column list must therefore match
' the property assignments. LISTAR_NOMES returns the Designacao values that the name-based lookups
' take as input.
Imports System.Data.OleDb

''' <summary>
''' Holds one table row with every column kept as String, so boolean and numeric columns are stored
''' in their text form.
''' </summary>
Public Class FormasDepagamentoLocal
    Public Property CodigoForma As String
    Public Property Designacao As String
    Public Property EhPadrao As String
    Public Property Comentario As String
    Public Property VamosUsar As String
    Public Property Conta As String
    Public Property TaxaDesconto As String
    Public Shared Function BUSCAR_UMA_FORMA_POR_CODIGO(Codigo50 As String) As FormasDepagamentoLocal
        Dim Db As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Db.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Db.Open()
        Dim Rder As OleDbDataReader
        ' Campos ends with a comma so that joining it to Campos2 gives one valid seven-column
        ' list; this order fixes the reader indexes 0 to 6 used below.
        Dim Campos = "CodigoForma, Designacao, EhPadrao,"
        Dim Campos2 = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim TodosOsCampos = Campos & Campos2
        ' OLE DB binds each ? placeholder by position, not by name, so the name passed to
        ' AddWithValue is only a label.
        Dim Parametro = " WHERE CodigoForma = ?"
        Dim ComandoSQl = "SELECT " & TodosOsCampos & " FROM tb100FormasDePgmto" & Parametro & ""
        Cmd.CommandText = ComandoSQl
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Db
        Try
        ' A Nothing code is sent as an empty string rather than as a null parameter.
        Cmd.Parameters.AddWithValue("@CodigoForma", If(Codigo50, ""))
        Rder = Cmd.ExecuteReader
        ' The result of Read is not checked, so callers must pass a code that exists; the reader
        ' then sits on the first matching row.
        Rder.Read()
        Dim Forma As New FormasDepagamentoLocal
        ' Each column is converted to String implicitly; for example, a boolean EhPadrao of true
        ' becomes "True".
        Forma.CodigoForma = Rder(0)
        Forma.Designacao = Rder(1)
        Forma.EhPadrao = Rder(2)
        Forma.Comentario = Rder(3)
        Forma.VamosUsar = Rder(4)
        Forma.Conta = Rder(5)
        Forma.TaxaDesconto = Rder(6)
        Return Forma
        Finally
            Db.Close()
        End Try
    End Function
    ''' <summary>
    ''' Works like the lookup by code but matches on Designacao; if two rows share a name, the first
    ''' row the provider returns is used.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_FORMA_POR_NOME(NomeForma50 As String) As FormasDepagamentoLocal
        Dim Db As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Db.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Db.Open()
        Dim Rder As OleDbDataReader
        Dim Campos = "CodigoForma, Designacao, EhPadrao,"
        Dim Campos2 = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim TodosOsCampos = Campos & Campos2
        Dim Parametro = " WHERE Designacao = ?"
        Dim ComandoSQl = "SELECT " & TodosOsCampos & " FROM tb100FormasDePgmto" & Parametro & ""
        Cmd.CommandText = ComandoSQl
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Db
        Try
        Cmd.Parameters.AddWithValue("@Designacao", If(NomeForma50, ""))
        Rder = Cmd.ExecuteReader
        Rder.Read()
        Dim Forma As New FormasDepagamentoLocal
        Forma.CodigoForma = Rder(0)
        Forma.Designacao = Rder(1)
        Forma.EhPadrao = Rder(2)
        Forma.Comentario = Rder(3)
        Forma.VamosUsar = Rder(4)
        Forma.Conta = Rder(5)
        Forma.TaxaDesconto = Rder(6)
        Return Forma
        Finally
            Db.Close()
        End Try
    End Function
    Public Shared Function BUSCAR_FORMA_PADRAO() As FormasDepagamentoLocal
        Dim Db As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Db.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Db.Open()
        Dim Rder As OleDbDataReader
        Dim Campos = "CodigoForma, Designacao, EhPadrao,"
        Dim Campos2 = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim TodosOsCampos = Campos & Campos2
        Try
        ' The condition is a literal with no parameter. If several rows are flagged as default,
        ' the query has no ORDER BY, so which of them is returned is unspecified.
        Dim Parametro = " WHERE EhPadrao = True"
        Dim ComandoSQl = "SELECT " & TodosOsCampos & " FROM tb100FormasDePgmto" & Parametro & ""
        Cmd.CommandText = ComandoSQl
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Db
        Rder = Cmd.ExecuteReader
        Rder.Read()
        Dim Forma As New FormasDepagamentoLocal
        Forma.CodigoForma = Rder(0)
        Forma.Designacao = Rder(1)
        Forma.EhPadrao = Rder(2)
        Forma.Comentario = Rder(3)
        Forma.VamosUsar = Rder(4)
        Forma.Conta = Rder(5)
        Forma.TaxaDesconto = Rder(6)
        Return Forma
        Finally
            Db.Close()
        End Try
    End Function
    Public Shared Function LISTAR_NOMES() As List(Of String)
        Dim Db As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Db.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Db.Open()
        Dim Rder As OleDbDataReader
        Dim Campos = "Designacao"
        Dim Campos2 = ""
        Dim TodosOsCampos = Campos & Campos2
        ' Only rows marked VamosUsar are listed, in the order the provider returns them.
        Dim Parametro = " WHERE VamosUsar = True"
        Dim ComandoSQl = "SELECT " & TodosOsCampos & " FROM tb100FormasDePgmto" & Parametro & ""
        Cmd.CommandText = ComandoSQl
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Db
        Rder = Cmd.ExecuteReader
        Dim Lista As New List(Of String)
        While Rder.Read()
            ' GetString needs a text value in that column, so a null Designacao makes this call
            ' throw.
            Lista.Add(Rder.GetString(0))
        End While
        Db.Close()
        Return Lista
    End Function
    Public Shared Function BUSCAR_CODIGO_POR_NOME(Nome50 As String) As String
        Dim Db As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Db.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Db.Open()
        Dim Rder As OleDbDataReader
        Dim Parametro = " WHERE Designacao = ?"
        Try
        Dim ComandoSQl = "SELECT CodigoForma FROM tb100FormasDePgmto" & Parametro & ""
        Cmd.CommandText = ComandoSQl
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Db
        Cmd.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        Rder = Cmd.ExecuteReader
        Rder.Read()
        ' Returns the CodigoForma of the first row with that name, converted to String by the
        ' implicit return conversion.
        Return Rder(0)
        Finally
            Db.Close()
        End Try
    End Function
    Public Shared Function BUSCAR_CONTA_DE_DESTINO_POR_NOME(Nome50 As String) As String
        Dim Db As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Db.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Db.Open()
        Dim Rder As OleDbDataReader
        Dim Parametro = " WHERE Designacao = ?"
        Try
        Dim ComandoSQl = "SELECT Conta FROM tb100FormasDePgmto" & Parametro & ""
        Cmd.CommandText = ComandoSQl
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Db
        Cmd.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        Rder = Cmd.ExecuteReader
        Rder.Read()
        ' Same pattern as BUSCAR_CODIGO_POR_NOME, but returns the Conta column of the first
        ' matching row.
        Return Rder(0)
        Finally
            Db.Close()
        End Try
    End Function
    ''' <summary>
    ''' Every value is written as a JSON string, including the amount and discount. For example,
    ''' ("1","Cash","10","0") gives
    ''' {"CodigoForma":"1","NomeForma":"Cash","ValorForma":"10","DescontoForma":"0"}.
    ''' </summary>
    Public Shared Function CRIAR_JSON_FORMA_PAGAMENTO(IdForma50 As String, NomeForma50 As String, Valor50 As String, Desconto50 As String) As String
        Dim jsonFormaEntrada As New Text.StringBuilder()
        jsonFormaEntrada.Append("{")
        jsonFormaEntrada.Append("""CodigoForma"":""" & EscapeJsonString(IdForma50) & """,")
        jsonFormaEntrada.Append("""NomeForma"":""" & EscapeJsonString(NomeForma50) & """,")
        jsonFormaEntrada.Append("""ValorForma"":""" & EscapeJsonString(Valor50) & """,")
        jsonFormaEntrada.Append("""DescontoForma"":""" & EscapeJsonString(Desconto50) & """")
        jsonFormaEntrada.Append("}")
        Return jsonFormaEntrada.ToString
    End Function
    Private Shared Function EscapeJsonString(value As String) As String
        If value Is Nothing Then Return ""
        ' Backslashes are replaced first so that the escapes added afterwards are not doubled.
        ' vbCrLf is replaced before vbCr and vbLf so that one Windows line break becomes a single
        ' \n. For example, a"b on two lines becomes a\"b\n.
        Return value.Replace("\", "\\").Replace("""", "\""").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")
    End Function
End Class
