' Reads payment methods from tb100FormasDePgmto over OLE DB. Full rows can be fetched by code, by
' designation, or as the row marked EhPadrao = True; the designations flagged VamosUsar can be
' listed; and CodigoForma or Conta can be looked up by designation. Each method opens its own
' connection from the given string and closes it before returning. The three full-row readers
' share one seven-column list and the same positional mapping. CRIAR_JSON_FORMA_PAGAMENTO needs no
' database: it builds a flat JSON object of four string fields and escapes each value with
' EscapeJsonString.
Imports System.Data.OleDb

Public Class FormasDepagamento


    ''' <summary>
    ''' Every property is a String filled by implicit conversion of the column value, so a boolean
    ''' column arrives as text such as "True".
    ''' </summary>
    Property CodigoForma As String
    Property Designacao As String
    Property EhPadrao As String
    Property Comentario As String
    Property VamosUsar As String
    Property Conta As String
    Property TaxaDesconto As String

    ''' <summary>
    ''' Returns only the first row whose CodigoForma matches Codigo50.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_FORMA_POR_CODIGO(St50 As String, Codigo50 As String) As FormasDepagamento
        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()
        Try

        Dim dtr As OleDbDataReader


        Dim ColFor2 As String = "CodigoForma, Designacao, EhPadrao,"
        Dim ColFor21 As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim ColPro2 = ColFor2 & ColFor21


        Dim TabProd2 = "tb100FormasDePgmto"
        ' OLE DB binds "?" placeholders by position. The name given to AddWithValue is not matched
        ' against the SQL; only the order in which parameters are added matters.
        Dim Criterio As String = " WHERE CodigoForma = ?"

        Dim sql1 As String = ("SELECT " & ColPro2 & " FROM " & TabProd2) & Criterio & ""
        Dim sql As String = sql1
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        ' Nothing is bound as "" so the parameter always has a value. An empty code matches only
        ' rows whose code is empty.
        comand.Parameters.AddWithValue("@CodigoForma", If(Codigo50, ""))
        dtr = comand.ExecuteReader

        ' When no row matches, dtr(0) throws InvalidOperationException, which propagates after
        ' Finally closes the connection.
        dtr.Read()

        Dim MinhaForma = New FormasDepagamento


        MinhaForma.CodigoForma = dtr(0)
        MinhaForma.Designacao = dtr(1)
        MinhaForma.EhPadrao = dtr(2)
        MinhaForma.Comentario = dtr(3)
        MinhaForma.VamosUsar = dtr(4)
        MinhaForma.Conta = dtr(5)
        MinhaForma.TaxaDesconto = dtr(6)

            ' Returning inside Try still runs Finally, so the connection closes after the object
            ' is built.
            Return MinhaForma
        Finally
            conn.Close()
        End Try

    End Function
    ''' <summary>
    ''' Same as the lookup by code but filtered on Designacao. If a designation repeats, whichever
    ''' row the provider returns first is used.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_FORMA_POR_NOME(St50 As String, NomeForma50 As String) As FormasDepagamento
        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()
        Try

        Dim dtr As OleDbDataReader


        Dim ColFor2 As String = "CodigoForma, Designacao, EhPadrao,"
        Dim ColFor21 As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim ColPro2 = ColFor2 & ColFor21


        Dim TabProd2 = "tb100FormasDePgmto"
        Dim Criterio As String = " WHERE Designacao = ?"

        Dim sql1 As String = ("SELECT " & ColPro2 & " FROM " & TabProd2) & Criterio & ""
        Dim sql As String = sql1
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        comand.Parameters.AddWithValue("@Designacao", If(NomeForma50, ""))
        dtr = comand.ExecuteReader

        dtr.Read()

        Dim MinhaForma = New FormasDepagamento


        MinhaForma.CodigoForma = dtr(0)
        MinhaForma.Designacao = dtr(1)
        MinhaForma.EhPadrao = dtr(2)
        MinhaForma.Comentario = dtr(3)
        MinhaForma.VamosUsar = dtr(4)
        MinhaForma.Conta = dtr(5)
        MinhaForma.TaxaDesconto = dtr(6)

            Return MinhaForma
        Finally
            conn.Close()
        End Try

    End Function

    ''' <summary>
    ''' The filter is a literal with no parameter. If several rows have EhPadrao True, only the
    ''' first is read; if none do, reading dtr(0) throws.
    ''' </summary>
    Public Shared Function BUSCAR_FORMA_PADRAO(St50 As String) As FormasDepagamento
        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()
        Try

        Dim dtr As OleDbDataReader


        Dim ColFor2 As String = "CodigoForma, Designacao, EhPadrao,"
        Dim ColFor21 As String = "Comentario, VamosUsar, Conta, TaxaDesconto"
        Dim ColPro2 = ColFor2 & ColFor21


        Dim TabProd2 = "tb100FormasDePgmto"
        Dim Criterio As String = " WHERE EhPadrao = True"

        Dim sql1 As String = ("SELECT " & ColPro2 & " FROM " & TabProd2) & Criterio & ""
        Dim sql As String = sql1
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        dtr = comand.ExecuteReader

        dtr.Read()

        Dim MinhaForma = New FormasDepagamento


        MinhaForma.CodigoForma = dtr(0)
        MinhaForma.Designacao = dtr(1)
        MinhaForma.EhPadrao = dtr(2)
        MinhaForma.Comentario = dtr(3)
        MinhaForma.VamosUsar = dtr(4)
        MinhaForma.Conta = dtr(5)
        MinhaForma.TaxaDesconto = dtr(6)

            Return MinhaForma
        Finally
            conn.Close()
        End Try

    End Function


    ''' <summary>
    ''' Returns designations in provider order, since there is no ORDER BY, and returns an empty
    ''' list when no row is flagged VamosUsar.
    ''' </summary>
    Public Shared Function LISTAR_NOMES(St50 As String) As List(Of String)

        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()

        Dim dtr As OleDbDataReader


        Dim ColFor2 As String = "Designacao"
        ' Because ColFor21 is empty, the statement is "SELECT Designacao FROM tb100FormasDePgmto
        ' WHERE VamosUsar = True".
        Dim ColFor21 As String = ""
        Dim ColPro2 = ColFor2 & ColFor21


        Dim TabProd2 = "tb100FormasDePgmto"
        Dim Criterio As String = " WHERE VamosUsar = True"

        Dim sql1 As String = ("SELECT " & ColPro2 & " FROM " & TabProd2) & Criterio & ""
        Dim sql As String = sql1
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        dtr = comand.ExecuteReader


        Dim LC2 As List(Of String) = New List(Of String)

        While dtr.Read
            ' GetString requires a non-null text value; a DBNull Designacao throws here.
            LC2.Add(dtr.GetString(0))
        End While

        conn.Close()


        Return LC2
    End Function

    ''' <summary>
    ''' Returns the CodigoForma of the first row whose Designacao equals Nome50. Nothing is looked
    ''' up as "".
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOME(St50 As String, Nome50 As String) As String
        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()
        Try

        Dim dtr As OleDbDataReader


        Dim TabProd2 = "tb100FormasDePgmto"
        Dim Criterio As String = " WHERE Designacao = ?"

        Dim sql1 As String = ("SELECT CodigoForma FROM " & TabProd2) & Criterio & ""
        Dim sql As String = sql1
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        comand.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        dtr = comand.ExecuteReader


        dtr.Read()

        ' The implicit conversion turns a numeric code into its text form, for example 3 into "3".
        Dim CodigoForma As String = dtr(0)


            Return CodigoForma
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as BUSCAR_CODIGO_POR_NOME, but it returns the Conta column.
    ''' </summary>
    Public Shared Function BUSCAR_CONTA_DE_DESTINO_POR_NOME(St50 As String, Nome50 As String) As String
        Dim conn As OleDbConnection = New OleDb.OleDbConnection
        Dim comand As OleDbCommand = New OleDb.OleDbCommand
        conn.ConnectionString = St50
        conn.Open()
        Try

        Dim dtr As OleDbDataReader


        Dim TabProd2 = "tb100FormasDePgmto"
        Dim Criterio As String = " WHERE Designacao = ?"

        Dim sql1 As String = ("SELECT Conta FROM " & TabProd2) & Criterio & ""
        Dim sql As String = sql1
        comand.CommandText = sql
        comand.CommandType = CommandType.Text
        comand.Connection = conn
        comand.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        dtr = comand.ExecuteReader


        dtr.Read()

        ' Despite its name, this variable holds the Conta value.
        Dim CodigoForma As String = dtr(0)


            Return CodigoForma
        Finally
            conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' All four values are written as JSON strings, including the amount and discount. For example,
    ''' ("1","Cash","100","0") gives
    ''' {"CodigoForma":"1","NomeForma":"Cash","ValorForma":"100","DescontoForma":"0"}, and a Nothing
    ''' argument becomes "".
    ''' </summary>
    Public Shared Function CRIAR_JSON_FORMA_PAGAMENTO(IdForma50 As String, NomeForma50 As String, Valor50 As String, Desconto50 As String) As String

        Dim Sb As New Text.StringBuilder
        Sb.Append("{")
        ' ChrW(34) is the double-quote character.
        Sb.Append(ChrW(34) & "CodigoForma" & ChrW(34) & ":" & ChrW(34) & EscapeJsonString(IdForma50) & ChrW(34) & ",")
        Sb.Append(ChrW(34) & "NomeForma" & ChrW(34) & ":" & ChrW(34) & EscapeJsonString(NomeForma50) & ChrW(34) & ",")
        Sb.Append(ChrW(34) & "ValorForma" & ChrW(34) & ":" & ChrW(34) & EscapeJsonString(Valor50) & ChrW(34) & ",")
        ' The last field has no trailing comma, so the object stays valid JSON.
        Sb.Append(ChrW(34) & "DescontoForma" & ChrW(34) & ":" & ChrW(34) & EscapeJsonString(Desconto50) & ChrW(34))
        Sb.Append("}")

        Return Sb.ToString


    End Function
    ''' <summary>
    ''' Backslashes are replaced first, so the backslashes added later for quotes and newlines are
    ''' not doubled again. vbCrLf is replaced before vbCr and vbLf, so a CRLF pair becomes one "\n"
    ''' rather than two. Other control characters, such as tab, pass through unchanged.
    ''' </summary>
    Private Shared Function EscapeJsonString(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("""", "\""").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")
    End Function

End Class
