''' <summary>
''' Reads and writes rows of tb03DetalheLoteadoDoItemDeVenda, where one sale line (CodigoItemVenda)
''' is split into batch rows (CodigoLote), each with a quantity, a purchase price and a product
''' code. Every method opens its own OleDb connection from the string given to the constructor, runs
''' its command and closes it, so calls share no open connection; the public properties only carry
''' column values for the objects built while reading. ADICIONAR and INCREMENTAR_QUANTIDADE1 create
''' or grow a batch row, the readers sum or list the rows of one sale line,
''' ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS rewrites product codes across the whole table, and
''' DEVOLVER_UM_ITEM_NO_ESTOQUE passes each batch quantity to Lote.
''' </summary>
Public Class ItemDetalhe
    Public Property Codigo_Item As String
    Public Property Codigo_Lote As String
    Public Property CodigoProduto As String
    Public Property Preco_Compra As Double
    Public Property Quantidade As Integer
    ''' <summary>
    ''' Used for every connection this class opens, and handed on to each ItemDetalhe built while
    ''' reading and to the Lote and LoteEstoque objects.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Sums PrecoCompra × Quantidade over every batch row of the sale line: rows of 2 units at 10.5
    ''' and 3 units at 4 give 21 + 12 = 33. With no rows the loop never runs and the Double stays 0.
    ''' A Nothing code is bound as "", so it matches only rows whose code is empty.
    ''' </summary>
    Function BUSCAR_CMV_DE_UM_ITEM_DE_VENDA(CodigoItem50 As String) As Double

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader
        Dim Campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim Condicao As String = " WHERE CodigoItemVenda = ?"
        Dim sql As String = "SELECT " & Campos & " FROM tb03DetalheLoteadoDoItemDeVenda" & Condicao & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        ' OleDb binds "?" placeholders by position, not by name, so the order of AddWithValue
        ' calls must follow the placeholders left to right.
        cmd.Parameters.AddWithValue("?", If(CodigoItem50, ""))
        Dim Codigo As Integer = 0
        Dim CMV As Double
        Try
        dtr = cmd.ExecuteReader
        While dtr.Read
            Codigo += 1
            Dim item_venda As New ItemDetalhe(Me.String_de_conexao_local80)
            item_venda.Codigo_Item = dtr(0)
            item_venda.Codigo_Lote = dtr(1)
            ' dtr(2) is an Object converted implicitly; a DBNull in Quantidade or PrecoCompra
            ' throws here, and the Finally still closes the connection.
            item_venda.Quantidade = dtr(2)
            item_venda.Preco_Compra = dtr(3)
            item_venda.CodigoProduto = dtr(4)
            Dim Cmv_UM_ITEMM As Double = item_venda.Preco_Compra * item_venda.Quantidade
            CMV += Cmv_UM_ITEMM

        End While
        Finally
        conn.Close()
        End Try
        Return CMV
    End Function
    ''' <summary>
    ''' Inserts one new batch row. Nothing here checks whether the same item and batch pair already
    ''' exists; ESTE_ITEM_JA_TEM_LOTE_AQUI answers that question.
    ''' </summary>
    Sub ADICIONAR(CodigoProduto50 As String, Codigo_Item_Venda50 As String, Codigo_Lote50 As String, Quantidade50 As Integer, Preco50 As Double)

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader

        Dim Campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"

        ' Quantity and price go into the SQL text, and only the three codes are parameters; the
        ' placeholders stand for item, batch and product in that order, matching the column order
        ' in Campos.
        Dim Valores As String = "?, ?, " & Quantidade50 & ", '" & Preco50 & "', ?"

        Dim sql As String = "INSERT INTO tb03DetalheLoteadoDoItemDeVenda (" & Campos & ") VALUES (" & Valores & ")"

        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item_Venda50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        cmd.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        dtr = cmd.ExecuteReader


        conn.Close()


    End Sub
    ''' <summary>
    ''' Adds QTD50 to the quantity of the row for this item and batch: 5 plus QTD50 = 3 gives 8, and
    ''' a negative QTD50 lowers it. Returns True only when exactly one row changed, so a missing
    ''' pair (0 rows) or duplicated rows (2 or more) both give False.
    ''' </summary>
    Function INCREMENTAR_QUANTIDADE1(Id_Item_Venda80 As String, Codigo_Lote50 As String, QTD50 As Integer) As Boolean

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader

        Dim Campos As String
        Campos = "Quantidade = Quantidade + " & QTD50 & ""


        Dim sql As String
        Dim condicao As String = "CodigoItemVenda = ? and CodigoLote = ?"
        sql = "UPDATE tb03DetalheLoteadoDoItemDeVenda SET " & Campos & " WHERE " & condicao & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))

        dtr = cmd.ExecuteReader
        Dim recorrds_affected As Integer = dtr.RecordsAffected
        conn.Close()
        If recorrds_affected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Writes the product code into every batch row of one sale line; True when at least one row
    ''' changed, False when the sale line has no batch rows.
    ''' </summary>
    Private Function ACTUALIZAR_UM_ITEM_DE_VENDA_LOTEADO(IdItemVenda50 As String, CodigoProduto50 As String) As Boolean
        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader

        Dim Campos As String
        Campos = "CodigoProduto = ?"


        Dim sql As String
        Dim condicao As String = "CodigoItemVenda = ?"
        sql = "UPDATE tb03DetalheLoteadoDoItemDeVenda SET " & Campos & " WHERE " & condicao & ""

        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        ' The SET placeholder comes before the WHERE placeholder, so the product code must be
        ' added first and the item code second.
        cmd.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        cmd.Parameters.AddWithValue("?", If(IdItemVenda50, ""))

        dtr = cmd.ExecuteReader
        Dim recorrds_affected As Integer = dtr.RecordsAffected
        conn.Close()
        If recorrds_affected >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Runs once for each row of the table, not once per sale line: a sale line with three batch
    ''' rows is looked up and rewritten three times, and each rewrite updates all three rows. Each
    ''' update opens its own connection while this reader stays open on the first.
    ''' </summary>
    Public Function ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS() As Boolean
        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader

        Dim sql As String = "SELECT CodigoItemVenda FROM tb03DetalheLoteadoDoItemDeVenda"
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        dtr = cmd.ExecuteReader
        Dim VendasNaoIncrementadas As Integer = 0
        While dtr.Read
            Dim Item_ID As String = dtr.GetString(0)
            Dim CodigoProduto As String = VendasDetalhes88.BUSCAR_CODIGO_PRODUTO_DE_UM_ITEM(Me.String_de_conexao_local80, Item_ID)
            ' This value is True when the update changed at least one row. Only False results are
            ' counted; an item with no sale line ("") is not updated and counts too.
            Dim AINDA_NAO_ACTUALIZOU As Boolean = CodigoProduto <> "" AndAlso ACTUALIZAR_UM_ITEM_DE_VENDA_LOTEADO(Item_ID, CodigoProduto)

            If AINDA_NAO_ACTUALIZOU = False Then
                VendasNaoIncrementadas += 1
            End If

        End While

        conn.Close()
        ' True only when no row failed; otherwise the failure count is shown, e.g. 2 failures
        ' display "(2) Itens não foram actualizadaos!", and False is returned.
        If VendasNaoIncrementadas <= 0 Then
            Return True
        Else
            Dim Mens80 As String = "(" & VendasNaoIncrementadas & ") Itens não foram actualizadaos!"
            MessageBox.Show(Mens80)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Deletes every batch row of a sale line, with no message. Batch quantities are not
    ''' returned here. DEVOLVER_UM_ITEM_NO_ESTOQUE reads these rows to return them, so it must run
    ''' before this delete, or there is nothing left to return.
    ''' </summary>
    Public Sub EXCLUIR_ITEM(Id_Item_Venda80 As String)

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader
        cmd.CommandText = "DELETE FROM tb03DetalheLoteadoDoItemDeVenda WHERE CodigoItemVenda = ?"
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        dtr = cmd.ExecuteReader
        Dim recordaffected As Integer = dtr.RecordsAffected

        conn.Close()
    End Sub

    ''' <summary>
    ''' COUNT returns exactly one row even when nothing matches, so a single Read followed by
    ''' GetInt32 is enough; a count of 0 gives False.
    ''' </summary>
    Function ESTE_ITEM_JA_TEM_LOTE_AQUI(Codigo_Item50 As String, Codigo_Lote50 As String) As Boolean

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader
        Dim Condicao As String = " WHERE CodigoItemVenda = ? and CodigoLote = ?"
        Dim sql As String = "SELECT Count(CodigoItemVenda) FROM tb03DetalheLoteadoDoItemDeVenda" & Condicao & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        dtr = cmd.ExecuteReader
        dtr.Read()
        Dim RecordCount As Double = dtr.GetInt32(0)

        conn.Close()

        If RecordCount > 0 Then
            Return True
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Uses typed getters, so each column must already hold the exact type (String, Int32, Double)
    ''' and a DBNull throws. TOP is empty, so Campos1 equals Campos. Returns an empty list when the
    ''' sale line has no batch rows.
    ''' </summary>
    Function LISTAR_LOTEAMENTOS_DE_IM_ITEM_DE_VENDA(Codigo_Item_de_Venda50 As String) As List(Of ItemDetalhe)

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader
        Dim Campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim TOP As String = ""
        Dim Campos1 As String = Campos & TOP
        Dim Condicao As String = " WHERE CodigoItemVenda = ?"
        Dim sql As String = "SELECT " & Campos1 & " FROM tb03DetalheLoteadoDoItemDeVenda" & Condicao & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item_de_Venda50, ""))
        dtr = cmd.ExecuteReader
        Dim lista_itens_de_venda As New List(Of ItemDetalhe)
        Dim Codigo As Integer = 0
        While dtr.Read
            Codigo += 1
            Dim item_venda As New ItemDetalhe(Me.String_de_conexao_local80)
            item_venda.Codigo_Item = dtr.GetString(0)
            item_venda.Codigo_Lote = dtr.GetString(1)
            item_venda.Quantidade = dtr.GetInt32(2)
            item_venda.Preco_Compra = dtr.GetDouble(3)

            item_venda.CodigoProduto = dtr.GetString(4)
            lista_itens_de_venda.Add(item_venda)
        End While
        conn.Close()


        Return lista_itens_de_venda

    End Function
    ''' <summary>
    ''' Reads the batch rows of the sale line and passes each batch code and quantity to
    ''' Lote.aumentar_PRODUTO_NUM_LOTE; afterwards, when expiry control is on, it asks LoteEstoque
    ''' to recompute figures for CodigoProduto50. It does not delete the rows. Every path that
    ''' finishes returns True; exceptions propagate to the caller.
    ''' </summary>
    Public Function DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoProduto50 As String, Codigo_Item_de_Venda50 As String, Username50 As String, UsuarioMesmo50 As String,
                                      Controlar_data_de_expiracao50 As Boolean, Historico80 As String) As Boolean

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader

        Dim Campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim TOP As String = ""
        Dim Campos1 As String = Campos & TOP
        Dim Condicao As String = " WHERE CodigoItemVenda = ?"
        Dim sql As String = "SELECT " & Campos1 & " FROM tb03DetalheLoteadoDoItemDeVenda" & Condicao & ""
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item_de_Venda50, ""))
        dtr = cmd.ExecuteReader
        Dim lista_itens_de_venda As New List(Of ItemDetalhe)
        Dim Codigo As Integer = 0
        ' One Lote instance serves every row of the loop.
        Dim LOTE As New Lote(Me.String_de_conexao_local80)

        While dtr.Read
            Codigo += 1
            Dim item_venda As New ItemDetalhe(Me.String_de_conexao_local80)
            item_venda.Codigo_Item = dtr(0)
            item_venda.Codigo_Lote = dtr(1)
            item_venda.Quantidade = dtr(2)
            item_venda.Preco_Compra = dtr(3)
            item_venda.CodigoProduto = dtr(4)
            ' Each row is handed back separately, so two rows with the same batch code make two
            ' calls, each with that row's own quantity.
            Dim Sucesso As Boolean = LOTE.aumentar_PRODUTO_NUM_LOTE(item_venda.Codigo_Lote, item_venda.Quantidade, Username50,
                                                                    UsuarioMesmo50, Historico80, False)


        End While
        conn.Close()


        '===================================================
        'Agora iremos devolver os lotes! Deitás para os estoques ficaram inchados!
        Dim Sucesso3 As Boolean

        ' The LoteEstoque step runs once, after all batches are handled, and only when
        ' Controlar_data_de_expiracao50 is True.
        If Controlar_data_de_expiracao50 = True Then
            Dim LOTE_ESTOQUE As New LoteEstoque(Me.String_de_conexao_local80)
            Sucesso3 = LOTE_ESTOQUE.ACTUALIZAR_ESTATISTICA23(Me.String_de_conexao_local80, CodigoProduto50)
            If Sucesso3 = False Then
                Dim Mens80 As String = "Falha ao actualizar o estoque! Ajuste manualmente!"
            End If
        End If

        '=======================
        Return True
    End Function

End Class
