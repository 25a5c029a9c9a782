' Reads and writes rows of tb03DetalheLoteadoDoItemDeVenda. Each row records how much of one sale
' item came from one stock lot, with its product and purchase price. Each method opens its own
' OleDb connection from the string given to the constructor, binds codes as positional '?'
' parameters, and closes the connection before returning. Adding or incrementing rows records
' which lots an item drew on, and the cost sum and the listing read those rows back.
' DEVOLVER_UM_ITEM_NO_ESTOQUE walks the same rows to give their quantities back to each lot
' through Lote, and instances also serve as plain row objects filled by the readers.
Imports Torvalor.EmpresaGERAL
Public Class ItemDetalhe
    Public Property Codigo_Item As String
    Public Property Codigo_Lote As String
    Public Property CodigoProduto As String
    Public Property Preco_Compra As Double
    Public Property Quantidade As Integer
    ''' <summary>
    ''' Connection string used by every method; row objects built by the readers receive the same
    ''' one.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Sums purchase price times quantity over every batch row of the sale item. For example, rows
    ''' of 3 at 10.0 and 2 at 12.5 give 30 + 25 = 55. An item with no rows returns 0.
    ''' </summary>
    Function BUSCAR_CMV_DE_UM_ITEM_DE_VENDA(CodigoItem50 As String) As Double
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader

        Dim IT As Integer = 0
        Dim Itm As ItemDetalhe
        Dim CMVItem As Double
        Dim CMVTotal As Double = 0


        Dim strSQL_campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim strSQL_CondicoesVenda As String = " WHERE CodigoItemVenda = ?"
        Dim strSQL As String = "SELECT " & strSQL_campos & " FROM tb03DetalheLoteadoDoItemDeVenda" & strSQL_CondicoesVenda
        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        ' A Nothing code is bound as an empty string.
        cmd.Parameters.AddWithValue("?", If(CodigoItem50, ""))
        dr = cmd.ExecuteReader()

        While dr.Read()
            Itm = New ItemDetalhe(String_de_conexao_local80)
            ' Columns are read by position, in the order of strSQL_campos, and converted
            ' implicitly into the property types.
            Itm.Codigo_Item = dr.Item(0)
            Itm.Codigo_Lote = dr.Item(1)
            Itm.Quantidade = dr.Item(2)
            Itm.Preco_Compra = dr.Item(3)
            Itm.CodigoProduto = dr.Item(4)

            CMVItem = Itm.Preco_Compra * Itm.Quantidade

            CMVTotal += CMVItem
            IT = IT + 1
        End While
        cn.Close()

        Return CMVTotal

    End Function

    ''' <summary>
    ''' Inserts one batch row for the sale item and lot. The three '?' placeholders are bound in the
    ''' order item, lot, product, matching their positions in the VALUES list, because OleDb binds
    ''' parameters by position, not by name.
    ''' </summary>
    Public Sub ADICIONAR(CodigoProduto50 As String, Codigo_Item_Venda50 As String, Codigo_Lote50 As String, Quantidade50 As Integer, Preco50 As Double)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL_campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim strSQL_Valores As String = "?, ?, " & Quantidade50 & ", '" & Preco50 & "', ?"

        Dim strSQL As String = "INSERT INTO tb03DetalheLoteadoDoItemDeVenda (" & strSQL_campos & ") VALUES (" & strSQL_Valores & ")"

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item_Venda50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        cmd.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        dr = cmd.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds QTD50 to the quantity of the row for this item and lot pair. Returns True only when
    ''' exactly one row changed, so a missing pair and a duplicated pair both give False.
    ''' </summary>
    Function INCREMENTAR_QUANTIDADE1(Id_Item_Venda80 As String, Codigo_Lote50 As String, QTD50 As Integer) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL_modificacoes As String = "Quantidade = Quantidade + " & QTD50 & ""
        Dim strSQL_condicoes As String = "CodigoItemVenda = ? and CodigoLote = ?"

        Dim strSQL As String = "UPDATE tb03DetalheLoteadoDoItemDeVenda SET " & strSQL_modificacoes & " WHERE " & strSQL_condicoes & ""

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Nmro_Incrd As Integer = dr.RecordsAffected
        cn.Close()
        If Nmro_Incrd = 1 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes the product code onto every batch row of the sale item, and returns True when at
    ''' least one row changed.
    ''' </summary>
    Private Function ACTUALIZAR_UM_ITEM_DE_VENDA_LOTEADO(IdItemVenda50 As String, CodigoProduto50 As String) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL_modificacoes As String = "CodigoProduto = ?"
        Dim strSQL_condicoes As String = "CodigoItemVenda = ?"

        Dim strSQL As String = "UPDATE tb03DetalheLoteadoDoItemDeVenda SET " & strSQL_modificacoes & " WHERE " & strSQL_condicoes & ""

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        ' Added in SET-then-WHERE order because OleDb matches '?' placeholders by position;
        ' swapping these two lines would swap the values the statement uses.
        cmd.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        cmd.Parameters.AddWithValue("?", If(IdItemVenda50, ""))
        dr = cmd.ExecuteReader()

        Dim Nmro_Actld As Integer = dr.RecordsAffected
        cn.Close()
        If Nmro_Actld >= 1 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Refills CodigoProduto on every batch row from the product code that VendasDetalhes holds for
    ''' the same sale item. An item with several batch rows is visited once per row, and each visit
    ''' rewrites all of its rows. Returns True when every visit succeeded; otherwise it shows the
    ''' failure count and returns False.
    ''' </summary>
    Function ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS() As Boolean
        Dim OBJ_VendasDetalhes As New VendasDetalhes(String_de_conexao_local80)

        Dim IDItemVenda As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader

        Dim strSQL As String = "SELECT CodigoItemVenda FROM tb03DetalheLoteadoDoItemDeVenda"

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader()

        Dim NumeroDeNaoActualizados As Integer = 0

        While dr.Read()
            IDItemVenda = dr.GetString(0)

            'Então vou buscar o ID do produto no item de venda normal
            Dim CodigoProduto As String = OBJ_VendasDetalhes.BUSCAR_CODIGO_PRODUTO_DE_UM_ITEM(IDItemVenda)
            ' An empty product code counts as a failure without updating, because AndAlso skips
            ' the update call. The update uses its own connection while this reader stays open.
            Dim ActualizacaoBemSucedida As Boolean = CodigoProduto <> "" AndAlso ACTUALIZAR_UM_ITEM_DE_VENDA_LOTEADO(IDItemVenda, CodigoProduto)

            If ActualizacaoBemSucedida = False Then
                NumeroDeNaoActualizados = NumeroDeNaoActualizados + 1
            End If
        End While

        cn.Close()

        If NumeroDeNaoActualizados <= 0 Then
            Return True
        End If
        Dim Msg As String = "(" & NumeroDeNaoActualizados & ") Itens não foram actualizadaos!"
        MessageBox.Show(Msg)
        Return False
    End Function

    ''' <summary>
    ''' Deletes all batch rows of a sale item, with no message; its callers tell the user. It does not put
    ''' stock back into the batches; DEVOLVER_UM_ITEM_NO_ESTOQUE does that.
    ''' </summary>
    Sub EXCLUIR_ITEM(Id_Item_Venda80 As String)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim Selected_Rows As Integer

        cmd.CommandText = "DELETE FROM tb03DetalheLoteadoDoItemDeVenda WHERE CodigoItemVenda = ?"
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader()

        Selected_Rows = dr.RecordsAffected

        cn.Close()
    End Sub

    ''' <summary>
    ''' Counts rows for the item and lot pair and returns True when at least one exists, which tells
    ''' whether INCREMENTAR_QUANTIDADE1 has a row to change.
    ''' </summary>
    Function ESTE_ITEM_JA_TEM_LOTE_AQUI(Codigo_Item50 As String, Codigo_Lote50 As String) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader

        Dim Eh_vazio As Integer = 0

        Dim strSQL_condicoes As String = " WHERE CodigoItemVenda = ? and CodigoLote = ?"
        Dim strSQL As String = "SELECT Count(CodigoItemVenda) FROM tb03DetalheLoteadoDoItemDeVenda" & strSQL_condicoes

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        dr = cmd.ExecuteReader()

        ' A Count query without grouping returns exactly one row, so the single Read needs no
        ' check.
        dr.Read()
        Eh_vazio = dr.GetInt32(0)


        cn.Close()

        Return Eh_vazio > 0

    End Function

    ''' <summary>
    ''' Returns the item's batch rows as ItemDetalhe objects, in the order the reader yields them;
    ''' the list is empty when none match.
    ''' </summary>
    Function LISTAR_LOTEAMENTOS_DE_IM_ITEM_DE_VENDA(Codigo_Item_de_Venda50 As String) As List(Of ItemDetalhe)
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader

        Dim Lista_de_loteamentos50 As New List(Of ItemDetalhe)


        Dim strSQL_campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim strSQL_CondicoesLoteamento As String = ""
        Dim strSQLItens As String = strSQL_campos & strSQL_CondicoesLoteamento
        Dim strSQL_CondicoesVenda As String = " WHERE CodigoItemVenda = ?"
        Dim strSQL As String = "SELECT " & strSQLItens & " FROM tb03DetalheLoteadoDoItemDeVenda" & strSQL_CondicoesVenda
        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item_de_Venda50, "") & " ")
        dr = cmd.ExecuteReader()

        Dim Itm As ItemDetalhe
        Dim IT As Integer = 0

        While dr.Read()
            Itm = New ItemDetalhe(String_de_conexao_local80)
            ' The typed getters require the columns to be stored as text, integer and double as
            ' read here; any other storage type raises an error at the read.
            Itm.Codigo_Item = dr.GetString(0)
            Itm.Codigo_Lote = dr.GetString(1)
            Itm.Quantidade = dr.GetInt32(2)
            Itm.Preco_Compra = dr.GetDouble(3)
            Itm.CodigoProduto = dr.GetString(4)

            Lista_de_loteamentos50.Add(Itm)
            IT = IT + 1
        End While
        cn.Close()

        Return Lista_de_loteamentos50
    End Function


    ''' <summary>
    ''' Gives stock back for a sale item. Each batch row's quantity is added to its lot through
    ''' aumentar_PRODUTO_NUM_LOTE, passing False for Eh_baixa along with the given user and history
    ''' text. The batch rows themselves stay in place. When expiry control is on, the product's lot
    ''' statistics are recalculated afterwards. Returns True whenever it reaches the end; a failed
    ''' lot update shows only that method's message.
    ''' </summary>
    Function DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoProduto50 As String, Codigo_Item_de_Venda50 As String, Username50 As String, UsuarioMesmo50 As String, Controlar_data_de_expiracao50 As Boolean, Historico80 As String) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL_campos As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        Dim strSQL_CondicoesLoteamento As String = ""
        Dim strSQLItens As String = strSQL_campos & strSQL_CondicoesLoteamento
        Dim strSQL_CondicoesVenda As String = " WHERE CodigoItemVenda = ?"
        Dim strSQL As String = "SELECT " & strSQLItens & " FROM tb03DetalheLoteadoDoItemDeVenda" & strSQL_CondicoesVenda
        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Item_de_Venda50, ""))
        dr = cmd.ExecuteReader()

        Dim Lista_de_loteamentos50 As New List(Of ItemDetalhe)
        Dim Itm As ItemDetalhe
        Dim IT As Integer = 0
        Dim OBJ_Lote As New Lote(String_de_conexao_local80)

        While dr.Read()
            Itm = New ItemDetalhe(String_de_conexao_local80)
            Itm.Codigo_Item = dr.Item(0)
            Itm.Codigo_Lote = dr.Item(1)
            Itm.Quantidade = dr.Item(2)
            Itm.Preco_Compra = dr.Item(3)
            Itm.CodigoProduto = dr.Item(4)

            'Daqui adianto estou aumentar o stock
            OBJ_Lote.aumentar_PRODUTO_NUM_LOTE(Itm.Codigo_Lote, Itm.Quantidade, Username50, UsuarioMesmo50, Historico80, False)

            IT = IT + 1

        End While
        cn.Close()
        If Controlar_data_de_expiracao50 Then
            'Depois de devolver é necessário recalcular o custo dos produtos que estavam presentes naquele lote, logicamente porque houve alteração da quantidade
            Dim OBJ_LoteEstoque As New LoteEstoque(String_de_conexao_local80)
            ' Runs after the loop and the connection close, so the recalculation sees every lot
            ' quantity already restored; CodigoProduto50 is used only here.
            Dim ExecutadaComSucesso As Boolean = OBJ_LoteEstoque.ACTUALIZAR_ESTATISTICA23(String_de_conexao_local80, CodigoProduto50)
            If Not ExecutadaComSucesso Then

            End If
        End If

        Return True
    End Function

End Class
