' Reads the exemption-reason code and text of every detail line of one sale from
' tb03DetalheVendaMercadorias over OLE DB, and turns such a list into compact JSON. LISTAR opens
' its own connection from the given connection string, runs one parameterized query and builds one
' entry per row. It closes the connection in a Finally block once reading ends.
' CONVERTER_LISTA_PARA_JSON is a separate step that serializes whatever list it is given.
Imports System.Data.OleDb


Public Class AgMotivo
    Public Property Numeros As String
    Public Property CodigosMotivo As String
    Public Property NomesMotivo As String
    Public Property ComentariosMotivo As String

    Public Shared Function LISTAR(St50 As String, IdvendaJalnevan50 As String) As List(Of AgMotivo)

        Dim Conn As New OleDbConnection
        Dim Sql As New OleDbCommand

        ' String de Conexão
        Conn.ConnectionString = St50

        'Abrir ligação
        Conn.Open()

        Dim Dr As OleDbDataReader
        'Configuracao das Colunas
        Dim Colunas As String = "CodigoMotivo, MotivoDaIsensao"

        'Configuração do Where
        Dim Where As String = " WHERE CodigoVenda = ?"

        Dim Sqlstr As String = "SELECT " & Colunas & " FROM tb03DetalheVendaMercadorias" & Where & ""


        Sql.CommandText = Sqlstr
        Sql.CommandType = CommandType.Text
        Sql.Connection = Conn
        ' OLE DB binds "?" markers by position, so the name here is not used. A Nothing sale code
        ' is sent as "", which matches only rows whose CodigoVenda is empty.
        Sql.Parameters.AddWithValue("?", If(IdvendaJalnevan50, ""))

        Dr = Sql.ExecuteReader

        'Lista de retorno
        Dim Retorno As New List(Of AgMotivo)

        Try
        'Ciclo
        Dim i As Integer = 0
        While Dr.Read
            i += 1

            Dim cls As New AgMotivo

            ' The 1-based counter is stored in a String property, so the rows get "1", "2", "3" in
            ' the order the reader returns them. The query has no ORDER BY, so that order is not
            ' fixed.
            cls.Numeros = i
            cls.CodigosMotivo = Dr("CodigoMotivo").ToString()

            cls.NomesMotivo = Dr("MotivoDaIsensao").ToString()
            ' There is one entry per detail line, so a reason shared by several lines appears
            ' several times.
            cls.ComentariosMotivo = cls.NomesMotivo


            Retorno.Add(cls)
        End While

        Finally
        'Fechar ligação 
        Conn.Close()
        End Try

        'Retornar Resultado
        Return Retorno


    End Function
    Public Shared Function CONVERTER_LISTA_PARA_JSON(Lista50 As List(Of AgMotivo)) As String
        Try
            ' Conversão para JSON usando Newtonsoft.Json
            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(Lista50, Newtonsoft.Json.Formatting.None)
            Return json
        Catch ex As Exception
            ' Only the original message is kept in the new exception, and the inner exception is
            ' not attached.
            Throw New Exception("Erro ao converter lista de motivos para JSON: " & ex.Message)
        End Try
    End Function


End Class
