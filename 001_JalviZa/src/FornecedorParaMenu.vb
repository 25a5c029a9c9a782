' Loads supplier records from an OLE DB database into flat objects for a menu or list.
' LISTAR_TODOS_FORNECEDORES builds a filtered query of supplier codes from a text box and a combo
' box, then passes each code to BUSCAR_UM_FORNECEDOR_POR_CODIGO. That method opens its own
' connection and reads one joined supplier and category row. Both methods open a connection from
' the passed connection string and close it in a Finally block, so the outer connection stays open
' while each lookup opens another.
Imports System.Data.OleDb

Public Class FornecedorParaMenu
    Public Property CodigoCliente As String
    Public Property NomeCliente As String
    Public Property Telefone As String
    Public Property NIF As String
    Public Property NomeCidade As String
    Public Property TipoContabilidade As String
    Public Property NomeCategoria As String
    Public Property Estado As String
    Public Property IdAutoFacturacao As String

    ''' <summary>
    ''' Returns Nothing when no row matches the code. Because of the join, a supplier whose category
    ''' code has no category row is also not found.
    ''' </summary>
    Public Shared Function BUSCAR_UM_FORNECEDOR_POR_CODIGO(StPrincipal50 As String, IdCliente50 As String) As FornecedorParaMenu
        Dim Str_Principal As New OleDbConnection
        Dim Cmd_SQL As New OleDbCommand
        Str_Principal.ConnectionString = StPrincipal50
        Str_Principal.Open()
        Dim Reader As OleDbDataReader
        Try

        ' The fragments are concatenated in this order, so the reader indexes 0 to 7 below depend
        ' on it. A column appended through TERCEIRO or CAMPO_ESTADO would need a comma after
        ' T.Designacao.
        Dim CODIGO_FORNECEDOR As String = "C.CodigoFornecedor, C.Designacao, C.Telefone1,"
        Dim NIF As String = "C.Contribuinte, C.NomeCidade,"
        Dim CONTABILIDADE As String = "C.TipoDeContabilidade, C.IdAutoFacturacao,"
        Dim CATEGORIA As String = "T.Designacao"
        Dim TERCEIRO As String = ""
        Dim CAMPO_ESTADO As String = ""

        Dim CAMPOS As String = CODIGO_FORNECEDOR + NIF + CONTABILIDADE + CATEGORIA + TERCEIRO + CAMPO_ESTADO
        Dim CONDICAO As String = " WHERE C.CodigoFornecedor = ? AND C.CodigoCategoriaFornecedor = T.CodigoCategoriaFornecedor"
        Dim Sql As String = "SELECT " & CAMPOS & " FROM tb01Fornecedores as C, tb01CategoriaFornecedores as T" & CONDICAO & ""
        Cmd_SQL.CommandText = Sql
        Cmd_SQL.CommandType = CommandType.Text
        Cmd_SQL.Connection = Str_Principal
        ' OLE DB binds ? placeholders by position, not by name, and a Nothing code is sent as an
        ' empty string.
        Cmd_SQL.Parameters.AddWithValue("@CodigoFornecedor", If(IdCliente50, ""))
        Reader = Cmd_SQL.ExecuteReader()
        If Not Reader.Read() Then Return Nothing
        Dim FORNECEDOR As New FornecedorParaMenu()
        FORNECEDOR.CodigoCliente = Reader(0)
        FORNECEDOR.NomeCliente = Reader(1).ToString()
        FORNECEDOR.Telefone = Reader(2).ToString()
        FORNECEDOR.NIF = Reader(3).ToString()
        FORNECEDOR.NomeCidade = Reader(4).ToString()
        FORNECEDOR.TipoContabilidade = Reader(5).ToString()
        ' The self-billing id is stored upper-cased.
        FORNECEDOR.IdAutoFacturacao = UCase(Reader(6).ToString())
        FORNECEDOR.NomeCategoria = Reader(7).ToString()
        ' Estado is not read from the database, so every supplier returned here is marked Normal.
        FORNECEDOR.Estado = "Normal"

        Return FORNECEDOR
        Finally
            Str_Principal.Close()
        End Try
    End Function

    Public Shared Function LISTAR_TODOS_FORNECEDORES(StPrincipal50 As String, ByVal Nome50 As TextBox, ByVal Categoria50 As ComboBox) As List(Of FornecedorParaMenu)
        ' Excludes suppliers flagged as deleted and the supplier with code '0'.
        Dim CONDICAO As String = " WHERE C.CodigoCategoriaFornecedor = T.CodigoCategoriaFornecedor AND C.Excluido = False and C.CodigoFornecedor <>'0'"
        Dim NOME1 As String = ""
        Dim CATEGORIA1 As String = ""

        If Nome50.Text.Trim() <> "" Then NOME1 = " AND C.Designacao LIKE ?"
        ' The category filter applies only when an item is selected and its text is neither blank
        ' nor "Todas", which acts as the all-categories choice.
        If Categoria50.SelectedIndex <> -1 AndAlso (Categoria50.Text.Trim() <> "" And Categoria50.Text.Trim() <> "Todas") Then CATEGORIA1 = " AND T.Designacao = ?"
        Dim CONDICAO_TOTAL As String = CONDICAO & NOME1 & CATEGORIA1

        Dim Str_Principal As New OleDbConnection
        Dim Cmd_SQL As New OleDbCommand
        Str_Principal.ConnectionString = StPrincipal50
        Str_Principal.Open()
        Try
        Dim Sql As String = "SELECT C.CodigoFornecedor FROM tb01Fornecedores as C, tb01CategoriaFornecedores as T" & CONDICAO_TOTAL
        Cmd_SQL.CommandText = Sql
        Cmd_SQL.CommandType = CommandType.Text
        Cmd_SQL.Connection = Str_Principal
        ' Parameters must be added in the order NOME1 and CATEGORIA1 appear in the SQL, since
        ' placeholders are positional. For example, the name "ana" becomes LIKE '%ana%'.
        If NOME1 <> "" Then Cmd_SQL.Parameters.AddWithValue("@Designacao", "%" & Nome50.Text.Trim() & "%")
        If CATEGORIA1 <> "" Then Cmd_SQL.Parameters.AddWithValue("@Categoria", Categoria50.Text.Trim())
        Dim Reader As OleDbDataReader = Cmd_SQL.ExecuteReader()
        Dim TODOS_CLIENTES As New List(Of FornecedorParaMenu)
        While Reader.Read()
            'LISTAR
            Dim Codigo50 As String = Reader(0).ToString()
            ' Each code triggers a separate lookup with its own connection, so n matching
            ' suppliers cost n+1 queries. A Nothing result is added to the list as is.
            Dim ClienteEncontrado As FornecedorParaMenu = BUSCAR_UM_FORNECEDOR_POR_CODIGO(StPrincipal50, Codigo50)
            TODOS_CLIENTES.Add(ClienteEncontrado)
        End While
        Return TODOS_CLIENTES
        Finally
            Str_Principal.Close()
        End Try
    End Function
End Class
