' Builds the client summaries shown on the counter menu and converts them to and from JSON.
' LISTAR_TODOS_CLIENTES selects the matching client codes and calls BUSCAR_UM_CLIENTE_POR_CODIGO
' for each one, which joins tb01Clientes with tb01CategoriaClientes to fill a single object.
' CRIAR_LISTA_DE_CLIENTES_JSON reads a name filter from a JSON request, runs the listing against
' the connection string from Navegacao and serializes the result. JSON_PARA_LISTA turns such text
' back into a list.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Torvalor.JalviZa


Public Class ClienteParaMenuBalcao

    Property CodigoCliente As String
    Property NomeCliente As String
    Property Telefone As String
    Property NIF As String
    Property NomeCidade As String
    Property TipoContabilidade As String
    Property NomeCategoria As String
    Property Estado As String
    Property IdAutoFacturacao As String


    ''' <summary>
    ''' The comma join on C.CodigoCategoriaCliente = T.CodigoCategoriaCliente means a client whose
    ''' category code has no category row is not found. In that case Read returns False and
    ''' reader(0) throws, and Finally closes the connection.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE_POR_CODIGO(StPrincipal50 As String, IdCliente50 As String) As ClienteParaMenuBalcao
        Dim Mysql3 As String
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim reader As OleDbDataReader

        cn.ConnectionString = StPrincipal50
        cn.Open()
        Try


        Dim F1 As String = "C.CodigoCliente, C.Designacao, C.Telefone1,"
        Dim F2 As String = "C.Contribuinte, C.NomeCidade,"
        Dim F3 As String = "C.TipoDeContabilidade, C.IdAutoFacturacao,"
        Dim F4 As String = "T.Designacao"
        Dim F5 As String = ""
        Dim F6 As String = ""

        Dim Wh As String = " WHERE C.CodigoCliente = ? AND C.CodigoCategoriaCliente = T.CodigoCategoriaCliente"
        Mysql3 = "SELECT " & F1 & F2 & F3 & F4 & F5 & F6 & " FROM tb01Clientes as C, tb01CategoriaClientes as T" & Wh & ""

        cm.CommandText = Mysql3
        cm.Parameters.AddWithValue("?", If(IdCliente50, ""))
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        reader = cm.ExecuteReader()

        reader.Read()

        Dim Objecto As New ClienteParaMenuBalcao

        ' Indexes 0 to 7 follow the field order built from F1 to F4, so any change to the SELECT
        ' list means renumbering these reads. ToString turns DBNull into "".
        Objecto.CodigoCliente = reader(0).ToString()
        Objecto.NomeCliente = reader(1).ToString()
        Objecto.Telefone = reader(2).ToString()
        Objecto.NIF = reader(3).ToString()
        Objecto.NomeCidade = reader(4).ToString()
        ' This is the only field with a fallback: a NULL accounting type becomes "O".
        Objecto.TipoContabilidade = If(IsDBNull(reader.Item("TipoDeContabilidade")), "O", reader.Item("TipoDeContabilidade").ToString())
        Objecto.IdAutoFacturacao = UCase(reader(6).ToString())
        Objecto.NomeCategoria = reader(7).ToString()
        ' Estado is not read from the database; every object gets "Normal".
        Objecto.Estado = "Normal"

        Return Objecto
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists active clients other than code '0', optionally filtered by a name fragment and a
    ''' category. A blank category or "Todas" means every category. Each code is then reloaded
    ''' through BUSCAR_UM_CLIENTE_POR_CODIGO on its own connection while this reader stays open.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CLIENTES(StPrincipal50 As String, Nome50 As String, NomeCategoria50 As String) As List(Of ClienteParaMenuBalcao)
        Dim Mysql5 As String
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Dim Wh As String = " WHERE C.CodigoCategoriaCliente = T.CodigoCategoriaCliente AND C.Excluido = False and C.CodigoCliente <>'0'"
        Dim Ax As String = ""
        Dim Az As String = ""
        ' Parameters are added as each clause is appended, so their order matches the
        ' placeholders: name fragment first, category second. Nome50 and NomeCategoria50 must not
        ' be Nothing, because .Trim is called on them.
        If Nome50.Trim <> "" Then
            Ax = " AND C.Designacao LIKE ?"
            cm.Parameters.AddWithValue("?", "%" & Nome50.Trim & "%")
        End If
        ' The "Todas" check is case-sensitive, so "todas" would be used as a real category name.
        If NomeCategoria50.Trim <> "" And NomeCategoria50.Trim <> "Todas" Then
            Az = " AND T.Designacao = ?"
            cm.Parameters.AddWithValue("?", NomeCategoria50.Trim)
        End If
        Wh = Wh & Ax & Az

        cn.ConnectionString = StPrincipal50
        cn.Open()

        ' There is no ORDER BY, so clients come back in whatever order the database returns.
        Mysql5 = "SELECT C.CodigoCliente FROM tb01Clientes as C, tb01CategoriaClientes as T" & Wh
        cm.CommandText = Mysql5
        cm.CommandType = CommandType.Text
        cm.Connection = cn
        Dim reader As OleDbDataReader
        reader = cm.ExecuteReader()

        Dim Lista As New List(Of ClienteParaMenuBalcao)
        Dim Objecto As ClienteParaMenuBalcao
        Dim CodCliente As String

        While reader.Read()
            CodCliente = reader(0).ToString
            Objecto = BUSCAR_UM_CLIENTE_POR_CODIGO(StPrincipal50, CodCliente)
            Lista.Add(Objecto)
        End While

        cn.Close()

        Return Lista
    End Function

    Public Shared Function CRIAR_LISTA_DE_CLIENTES_JSON(JsonFiltro80 As String) As String
        Dim Coisa As String
        Dim Objecto As New BalcaoPadraoComunicacao

        Objecto = BalcaoPadraoComunicacao.JSON_PARA_OBJECTO(JsonFiltro80)
        Dim Lista As New List(Of ClienteParaMenuBalcao)
        ' Only the Nome field of the request is used, and passing "" as the category lists every
        ' category.
        Lista = LISTAR_TODOS_CLIENTES(Navegacao.BUSCAR_STRING_DE_CONEXAO(), If(Objecto.Nome, ""), "")

        ' Only serialization is guarded: a database error in the listing call above propagates,
        ' while a serialization failure yields the empty array "[]".
        Try
            Coisa = JsonConvert.SerializeObject(Lista)
        Catch ex As Exception
            Coisa = "[]"
        End Try

        Return Coisa
    End Function

    ''' <summary>
    ''' Never returns Nothing: JSON "null", a Nothing input (which makes DeserializeObject throw)
    ''' and malformed text all produce an empty list.
    ''' </summary>
    Public Shared Function JSON_PARA_LISTA(Json50 As String) As List(Of ClienteParaMenuBalcao)
        Try
            Dim Lista As List(Of ClienteParaMenuBalcao) = JsonConvert.DeserializeObject(Of List(Of ClienteParaMenuBalcao))(Json50)
            If Lista Is Nothing Then
                Return New List(Of ClienteParaMenuBalcao)()
            End If
            Return Lista
        Catch ex As Exception
            Return New List(Of ClienteParaMenuBalcao)()
        End Try
    End Function



End Class
