''' <summary>
''' Works on the batch rows of tb03DetalheLoteadoDoItemDeVenda, each tying a sale line and a batch
''' to a quantity, purchase price and product code. Each method opens and closes its own OleDb
''' connection from the string stored by the constructor; the read methods build ItemDetalhe objects
''' rather than ItemDetalhe11. ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS11 and
''' DEVOLVER_UM_ITEM_NO_ESTOQUE return False without touching the database, and EXCLUIR_ITEM reports
''' its result in a message box.
''' </summary>
Public Class ItemDetalhe11
    Public Property Codigo_Item As String
    Public Property Codigo_Lote As String
    Public Property CodigoProduto As String
    Public Property Preco_Compra As Double
    Public Property Quantidade As Integer
    ''' <summary>
    ''' Read by every method to open its connection and passed on to each ItemDetalhe it creates.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Totals purchase cost over the sale line's batch rows: 4 units at 2.5 plus 1 unit at 7 gives
    ''' 10 + 7 = 17, and no rows gives 0. Columns are read through the indexer and converted
    ''' implicitly, so a DBNull quantity or price throws.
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
        cmd.Parameters.AddWithValue("?", If(CodigoItem50, ""))
        dtr = cmd.ExecuteReader
        Dim Codigo As Integer = 0
        Dim CMV As Double
        While dtr.Read
            Codigo += 1
            ' A full ItemDetalhe is filled per row, though only its price and quantity feed the
            ' total.
            Dim item_venda As New ItemDetalhe(Me.String_de_conexao_local80)
            item_venda.Codigo_Item = dtr(0)
            item_venda.Codigo_Lote = dtr(1)
            item_venda.Quantidade = dtr(2)
            item_venda.Preco_Compra = dtr(3)
            item_venda.CodigoProduto = dtr(4)
            Dim Cmv_UM_ITEMM As Double = item_venda.Preco_Compra * item_venda.Quantidade
            CMV += Cmv_UM_ITEMM

        End While
        conn.Close()
        Return CMV
    End Function
    ''' <summary>
    ''' Adds one batch row for the given item, batch and product; no check for an existing pair is
    ''' made here.
    ''' </summary>
    Sub ADICIONAR(CodigoProduto50 As String, Codigo_Item_Venda50 As String, Codigo_Lote50 As String, Quantidade50 As Integer, Preco50 As Double)

        Dim conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        conn.ConnectionString = Me.String_de_conexao_local80
        conn.Open()
        Dim dtr As Data.OleDb.OleDbDataReader

        Dim Campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"

        ' Only the three codes are bound; their placeholders follow the Campos order, item then
        ' batch then product, while quantity and price are written into the SQL text.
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
    ''' Adds QTD50 (negative values subtract) to one item and batch row and returns True only when
    ''' exactly one row changed; no match or duplicated rows give False.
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
    ''' Sets the product code on all batch rows of one sale line; True when one or more rows
    ''' changed.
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
        ' Product first, item second, because OleDb binds by position and the SET placeholder
        ' precedes the WHERE one.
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
    ''' Nothing converted to Boolean is False, so this returns False and runs no query.
    ''' </summary>
    Public Function ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS11() As Boolean
        Return Nothing

    End Function
    ''' <summary>
    ''' Deletes every batch row of the sale line and shows the count: three deleted rows display "3
    ''' item foi excluído do cexto!", and zero rows show the failure message instead.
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
        If recordaffected >= 1 Then
            MessageBox.Show(recordaffected & " item foi excluído do cexto!")

        Else
            MessageBox.Show("Não foi possível excluir o item do cexto!")
        End If

        conn.Close()
    End Sub

    ''' <summary>
    ''' COUNT always yields one row, so one Read suffices; True when the item and batch pair appears
    ''' at least once.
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
    ''' Typed getters require exact column types and throw on DBNull; the Finally closes the
    ''' connection even then. No matching rows give an empty list.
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
        Try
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
        Finally
            conn.Close()
        End Try


        Return lista_itens_de_venda

    End Function
    ''' <summary>
    ''' Returns False (the Boolean default) without reading batch rows, calling Lote or changing
    ''' stock.
    ''' </summary>
    Public Function DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoProduto50 As String, Codigo_Item_de_Venda50 As String, Username50 As String, UsuarioMesmo50 As String,
                                      Controlar_data_de_expiracao50 As Boolean, Historico80 As String) As Boolean
        Return Nothing
    End Function

End Class
