' Reads and writes rows of the table tb03DetalheLoteadoDoItemDeVenda, where each row ties a sale
' item code to one lot with its quantity, purchase price and product code. Every method opens its
' own OleDb connection from the string given to the constructor, runs one command with positional
' "?" parameters, and closes that connection. The read methods filter by CodigoItemVenda, either
' summing cost or building a list. The write methods insert a lot row, add to a quantity, rewrite
' product codes or delete every lot row of an item. ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS walks
' all rows and calls the private per-item update for each one.
Imports System.Data.OleDb

Public Class ItemDetalhe11
    Public Property Codigo_Item As String
    Public Property Codigo_Lote As String
    Public Property CodigoProduto As String
    Public Property Preco_Compra As Double
    Public Property Quantidade As Integer
    ''' <summary>
    ''' Set only by the constructor and read by every method, so an object built with a bad string
    ''' fails on its first Open.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Sums PrecoCompra times Quantidade over every lot row of the item. For example, lot A with 3
    ''' at 10.0 and lot B with 2 at 12.5 gives 30 + 25 = 55. An item with no rows returns 0.
    ''' </summary>
    Public Function BUSCAR_CMV_DE_UM_ITEM_DE_VENDA(CodigoItem50 As String) As Double
        'Aqui podiamos usar o CodigoItem numa tabela de vendas e ir buscar o Codigo Produto 
        'e com Base no Codigo produto ir buscar CMV
        'e No de Quantidade vendida multiplicar pelo CMV
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        'SELECT -----------------------------------------------
        Dim Colunas_A_Buscar As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        'AND -----------------------------------------------
        Dim MaisCondicoes As String = " WHERE CodigoItemVenda = ?"
        Dim Sql As String = "SELECT " & Colunas_A_Buscar & " FROM tb03DetalheLoteadoDoItemDeVenda" & MaisCondicoes & ""

        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' OleDb binds "?" parameters by position, not by name. A Nothing code becomes "", which
        ' matches only rows stored with an empty code.
        Comando.Parameters.AddWithValue("?", If(CodigoItem50, ""))
        Leitor = Comando.ExecuteReader()

        Dim Actual As ItemDetalhe

        Dim CMV As Double = 0
        Dim NrLoteamentos As Integer = 0
        While Leitor.Read()
            ' Each row is copied into an ItemDetalhe object, and only its Preco_Compra and
            ' Quantidade feed the sum.
            Actual = New ItemDetalhe(String_de_conexao_local80)

            Actual.Codigo_Item = Leitor(0)
            Actual.Codigo_Lote = Leitor(1)
            Actual.Quantidade = Leitor(2)
            Actual.Preco_Compra = Leitor(3)
            Actual.CodigoProduto = Leitor(4)
            Dim CMV_DO_ITEM As Double = Actual.Preco_Compra * Actual.Quantidade
            CMV += CMV_DO_ITEM
            NrLoteamentos += 1
        End While

        Conexao.Close()

        Return CMV
        End Using
    End Function

    ''' <summary>
    ''' Adds one lot row with no check for an existing (item, lot) pair. ESTE_ITEM_JA_TEM_LOTE_AQUI
    ''' can tell whether the pair is already there.
    ''' </summary>
    Public Sub ADICIONAR(CodigoProduto50 As String, Codigo_Item_Venda50 As String,
                         Codigo_Lote50 As String, Quantidade50 As Integer, Preco50 As Double)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        'INSERT INTO----------------------------------------------
        Dim Nome_da_Tabela As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"

        'VALUES ------------------------------------------------------------------------------
        Dim Valores As String = "?, ?, ?, ?, ?"

        Dim Sql As String = "INSERT INTO tb03DetalheLoteadoDoItemDeVenda" & " (" & Nome_da_Tabela & ") VALUES (" & Valores & ")"

        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Item_Venda50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        Comando.Parameters.AddWithValue("?", Quantidade50)
        Comando.Parameters.AddWithValue("?", Preco50)
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        Leitor = Comando.ExecuteReader()
        Conexao.Close()
    End Sub

    ''' <summary>
    ''' Adds QTD50 to the quantity of the row matching both item and lot, so 4 plus QTD50 = 3 gives
    ''' 7, and a negative QTD50 subtracts. It returns True only when exactly one row changed. A
    ''' missing pair gives False, and so do duplicate pairs, even though every matching row was
    ''' still incremented.
    ''' </summary>
    Public Function INCREMENTAR_QUANTIDADE1(Id_Item_Venda80 As String, Codigo_Lote50 As String, QTD50 As Integer) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        'UPDATE -----------------------------------------------
        Dim ConjuntoDeColunas_Com_Valor As String = "Quantidade = Quantidade + ?"
        'WHERE -----------------------------------------------
        Dim Condicoes As String = "CodigoItemVenda = ? and CodigoLote = ?"
        Dim Sql As String = "UPDATE tb03DetalheLoteadoDoItemDeVenda SET " & ConjuntoDeColunas_Com_Valor & " WHERE " & Condicoes & ""

        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' The SET placeholder comes before the two WHERE placeholders, so the quantity must be
        ' bound first.
        Comando.Parameters.AddWithValue("?", QTD50)
        Comando.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        Leitor = Comando.ExecuteReader()
        ' For an UPDATE, RecordsAffected gives the number of rows changed.
        Dim Actualizados As Integer = Leitor.RecordsAffected
        Conexao.Close()

        If Actualizados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the product code into every lot row of the item. It succeeds when at least one row
    ''' changed.
    ''' </summary>
    Private Function ACTUALIZAR_UM_ITEM_DE_VENDA_LOTEADO(IdItemVenda50 As String, CodigoProduto50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        'UPDATE -----------------------------------------------
        Dim ConjuntoDeColunas_Com_Valor As String = "CodigoProduto = ?"
        'WHERE -----------------------------------------------
        Dim Condicoes As String = "CodigoItemVenda = ?"
        Dim Sql As String = "UPDATE tb03DetalheLoteadoDoItemDeVenda SET " & ConjuntoDeColunas_Com_Valor & " WHERE " & Condicoes & ""

        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        Comando.Parameters.AddWithValue("?", If(IdItemVenda50, ""))
        Leitor = Comando.ExecuteReader()
        Dim Actualizados As Integer = Leitor.RecordsAffected
        Conexao.Close()

        If Actualizados >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Refreshes CodigoProduto on every lot row from the product code that VendasDetalhes returns
    ''' for the item. It returns False, after a message box with the count, when any row was not
    ''' updated.
    ''' </summary>
    Public Function ACTUALIZAR_IDPRODUTO_DE_ITENS_LOTEADOS() As Boolean
        Dim Venda As New VendasDetalhes(String_de_conexao_local80)

        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        Dim Sql As String = "SELECT CodigoItemVenda FROM tb03DetalheLoteadoDoItemDeVenda"
        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Leitor = Comando.ExecuteReader()
        Dim Nao_foi_actualizado As Integer = 0
        ' An item with several lots appears once per row. It is looked up and updated each time,
        ' so the failure count counts rows, not distinct items.
        While Leitor.Read
            Dim IdItem As String = Leitor.GetString(0)

            Dim IdProduto As String = Venda.BUSCAR_CODIGO_PRODUTO_DE_UM_ITEM(IdItem)
            ' AndAlso skips the update when the lookup returned "". An empty product code and an
            ' update that changed no rows both count as not updated.
            Dim Actualizado As Boolean = IdProduto <> "" AndAlso ACTUALIZAR_UM_ITEM_DE_VENDA_LOTEADO(IdItem, IdProduto)
            If Actualizado Then

            Else
                Nao_foi_actualizado += 1
            End If
        End While

        Conexao.Close()

        If Nao_foi_actualizado <= 0 Then
            Return True
        Else
            Dim Msgm As String = "(" & Nao_foi_actualizado & ") Itens não foram actualizadaos!"
            MessageBox.Show(Msgm)
            Return False
        End If
        End Using
    End Function

    ''' <summary>
    ''' Removes every lot row of the item and tells the user how many were removed, or that none
    ''' could be removed.
    ''' </summary>
    Public Sub EXCLUIR_ITEM(Id_Item_Venda80 As String)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Sql As String = "DELETE FROM tb03DetalheLoteadoDoItemDeVenda WHERE CodigoItemVenda = ?"
        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()

        Dim Removidos As Integer = Leitor.RecordsAffected
        If Removidos >= 1 Then
            MessageBox.Show(Removidos & " item foi excluído do cexto!")
        Else
            MessageBox.Show("Não foi possível excluir o item do cexto!")
        End If

        Conexao.Close()
    End Sub

    ''' <summary>
    ''' True when at least one row has both this item code and this lot code.
    ''' </summary>
    Public Function ESTE_ITEM_JA_TEM_LOTE_AQUI(Codigo_Item50 As String, Codigo_Lote50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        'FROM ----------------------------------------------
        'WHERE -----------------------------------------------
        Dim Condicoes As String = " WHERE CodigoItemVenda = ? and CodigoLote = ?"
        Dim Sql As String = "SELECT Count(CodigoItemVenda) FROM tb03DetalheLoteadoDoItemDeVenda" & Condicoes & ""
        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Item50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        Leitor = Comando.ExecuteReader()
        ' Count always yields exactly one row, so a single Read is enough. No match gives 0 and so
        ' False.
        Leitor.Read()

        Dim toReturn As Double = Leitor.GetInt32(0)
        Conexao.Close()

        Return toReturn > 0
    End Function

    ''' <summary>
    ''' Returns one ItemDetalhe per lot row of the sale item, or an empty list when there are none.
    ''' </summary>
    Public Function LISTAR_LOTEAMENTOS_DE_IM_ITEM_DE_VENDA(Codigo_Item_de_Venda50 As String) As List(Of ItemDetalhe)
        Using Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()

        Dim Leitor As OleDbDataReader
        'SELECT -----------------------------------------------
        Dim Colunas_A_Buscar As String = "CodigoItemVenda, CodigoLote, Quantidade, PrecoCompra, CodigoProduto"
        'AND -----------------------------------------------
        Dim MaisCondicoes As String = ""
        ' MaisCondicoes is empty, so Colunas is just the column list. The filter comes only from
        ' Condicoes.
        Dim Colunas As String = Colunas_A_Buscar & MaisCondicoes
        Dim Condicoes As String = " WHERE CodigoItemVenda = ?"
        Dim Sql As String = "SELECT " & Colunas & " FROM tb03DetalheLoteadoDoItemDeVenda" & Condicoes & ""

        Comando.CommandText = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Codigo_Item_de_Venda50, ""))
        Leitor = Comando.ExecuteReader()

        Dim toReturn As New List(Of ItemDetalhe)
        Dim Actual As ItemDetalhe
        Dim Cont = 0
        While Leitor.Read()
            Actual = New ItemDetalhe(String_de_conexao_local80)

            ' The typed getters do no conversion. A DBNull or a column of another type throws
            ' here, unlike the late-bound Leitor(n) reads in BUCAR_CMV_DE_UM_ITEM_DE_VENDA.
            Actual.Codigo_Item = Leitor.GetString(0)
            Actual.Codigo_Lote = Leitor.GetString(1)
            Actual.Quantidade = Leitor.GetInt32(2)
            Actual.Preco_Compra = Leitor.GetDouble(3)
            Actual.CodigoProduto = Leitor.GetString(4)

            toReturn.Add(Actual)
            Cont += 1
        End While

        Conexao.Close()

        Return toReturn
        End Using
    End Function

    ''' <summary>
    ''' toReturn is never assigned, so this returns False for any arguments and touches no data.
    ''' </summary>
    Public Function DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoProduto50 As String, Codigo_Item_de_Venda50 As String, Username50 As String, UsuarioMesmo50 As String, Controlar_data_de_expiracao50 As Boolean, Historico80 As String) As Boolean
        Dim toReturn As Boolean
        Return toReturn
    End Function


End Class
