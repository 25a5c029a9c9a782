' Reads and writes product stock lots in the tb03LoteProdutos table through OleDb, and keeps
' product-level stock and expiry figures in line with those lots. Each LoteEstoque27 is both a
' data row and a query object. The constructor stores a connection string, and the list methods
' create new lots that carry that same string. Instance methods build their queries on the stored
' string, while Shared methods take the connection string as St50; a few instance methods also
' receive St50 and pass it on to Shared helpers. Inserting a lot, and a successful full update,
' both end in ACTUALIZAR_ESTATISTICA23. That routine sums stock above zero, finds the earliest
' expiry among stocked lots and hands both to ProdutoLixoLixoLixo. Every query binds its ?
' placeholders by position, so parameters must be added in the same order as the placeholders in
' the built SQL.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
''' <summary>
''' One class serves as a lot record, through its public properties, and as the code that fills
''' those records. Similar properties exist in pairs, for example Data_Expiracao and DataExpiracao,
''' and which one is set depends on the method that built the object.
''' </summary>
Public Class LoteEstoque27
    ''' <summary>
    ''' Holds the CodigoLote column. Both full lists, LISTAR_TODOS_LOTES_ORIGINAIS and
    ''' BUSCAR_LOTE_MAIS_ANTIGO_NAO_VAZIO set it.
    ''' </summary>
    Public Property Id_Lote As String
    Public Property Nome_Lote As String
    ''' <summary>
    ''' Existencia_Inicial and Existencia_Actual are filled only by LISTAR_TODOS_LOTES_ORIGINAIS and
    ''' BUSCAR_LOTE_MAIS_ANTIGO_NAO_VAZIO, from QuantidadeInicial and Existencia. The full lists put
    ''' those columns into QuantidadeInicial and Existencia instead.
    ''' </summary>
    Public Property Existencia_Inicial As Integer
    Public Property Existencia_Actual As Integer
    ''' <summary>
    ''' Filled from DataExpiracao by the two short-form readers. The full lists set DataExpiracao
    ''' instead, so the two properties are not kept in step.
    ''' </summary>
    Public Property Data_Expiracao As Date


    Public Property Data_Compra As Date


    Public Property CodigoProduto As String
    ''' <summary>
    ''' Unit purchase price without additional costs. The full lists read PrecoCompraUnitario into
    ''' it, while the short-form readers read PrecoCompra.
    ''' </summary>
    Public Property PrecoUnitarioDeCompra As Double


    Public Property DataExpiracao As Date


    Public Property UsernameRegisto As String
    Public Property QuantidadeInicial As Integer
    ''' <summary>
    ''' Existencia and DataRegisto are typed String, so the full lists store the stock count and
    ''' DataRegistoDiario as text, converted by Visual Basic from the database value.
    ''' </summary>
    Public Property Existencia As String
    Public Property Historico As String
    Public Property DataRegisto As String


    ''' <summary>
    ''' Read from the LotePadrao column. INSERIR_PRODUTO_NO_ESTOQUE11 writes the text Não there for
    ''' each new lot.
    ''' </summary>
    Public Property LotePadrao As Boolean


    Public Property CodigoFornecedor As String
    Public Property NomeFornecedor As String


    ''' <summary>
    ''' The full lists fill this from the DataCompra column, not Data_Compra.
    ''' </summary>
    Public Property DataCompra As Date


    Public Property PrecoTotalCompra As Double


    Public Property CustoAdicionalTotal As Double
    Public Property CustoAdicionalUnitario As Double
    Public Property NumeroDaFactura As String
    ''' <summary>
    ''' CustosGeraisTotal and CustoDeArmazemTotal start at 0 on insert and are changed by
    ''' ACTUALIZAR_DADOS_DO_LOTE11. The latter maps to the column CustosDeArmazemTotal.
    ''' </summary>
    Public Property CustosGeraisTotal As Double
    Public Property CustoDeArmazemTotal As Double
    ''' <summary>
    ''' Connection string given to the constructor. Each instance query opens a fresh
    ''' OleDbConnection with it, and lots created by the list methods inherit it so they can run
    ''' queries of their own.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' Only stores the connection string; no connection is opened until a query method runs.
    ''' </summary>
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Returns one lot per row of tb03LoteProdutos whose CodigoProduto matches, or an empty list
    ''' when none match. There is no ordering clause, so row order is left to the database.
    ''' </summary>
    Public Function LISTAR_LOTES_DESTE_PRODUTO(Codigo_Produto50 As String) As List(Of LoteEstoque27)
        '=========================
        'Função que lista todos os lotes deste produto
        '======================
        'definindo ligação
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '==========================

        Dim ListaDeCampos0 As String = "CodigoLote, CodigoProduto, PrecoCompraUnitario, DataExpiracao,"
        Dim ListaDeCampos1 As String = "Username, QuantidadeInicial,Existencia, Historico,"
        Dim ListaDeCampos2 As String = "DataRegistoDiario, LotePadrao, CodigoFornecedor, NomeLote,"
        Dim ListaDeCampos3 As String = "DataCompra, PrecoCompraTotal, CustoAdicionalTotal, CustoAdicionalUnitario,"
        Dim ListaDeCampos4 As String = "NumeroDaFactura, CustosGeraisTotal, CustosDeArmazemTotal, UsuarioMesmo"
        'A variável abaixo faz a união dos campos que deverão ser mostrados 
        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1 + ListaDeCampos2 + ListaDeCampos3 + ListaDeCampos4
        'declarando a condição
        Dim Condicao As String = "CodigoProduto = ?"
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""
        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        ' A Nothing code is sent as an empty string, which matches only lots whose CodigoProduto
        ' is empty.
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader
        Dim Lista_De_lOTES As New List(Of LoteEstoque27)
        Dim cont As Integer = 0
        Dim objLote As LoteEstoque27
        Dim Utilidade As String
        While Resultado.Read
            '=========================================================================
            '=========================================================================
            '=========================================================================
            objLote = New LoteEstoque27(String_de_conexao_local80)
            '=================================================
            objLote.Id_Lote = Resultado(0)
            '=================================================
            objLote.CodigoProduto = Resultado(1)
            objLote.PrecoUnitarioDeCompra = Resultado(2)
            objLote.DataExpiracao = Resultado(3)
            objLote.UsernameRegisto = Resultado(4)
            objLote.QuantidadeInicial = Resultado(5)
            objLote.Existencia = Resultado(6)
            objLote.Historico = Resultado(7)
            objLote.DataRegisto = Resultado(8)
            objLote.LotePadrao = Resultado(9)
            objLote.CodigoFornecedor = Resultado(10)
            objLote.Nome_Lote = Resultado(11)
            objLote.DataCompra = Resultado(12)
            objLote.PrecoTotalCompra = Resultado(13)
            objLote.CustoAdicionalTotal = Resultado(14)
            objLote.CustoAdicionalUnitario = Resultado(15)
            objLote.NumeroDaFactura = Resultado(16)
            objLote.CustosGeraisTotal = Resultado(17)
            objLote.CustoDeArmazemTotal = Resultado(18)
            Utilidade = Resultado(19)
            Lista_De_lOTES.Add(objLote)
            cont = cont + 1
            '========================================================================
            '========================================================================
            '========================================================================

        End While


        Conexao.Close()

        Return Lista_De_lOTES
    End Function
    ''' <summary>
    ''' Reads the same 20 columns as LISTAR_LOTES_DESTE_PRODUTO, joined to
    ''' tb03DetalheLoteadoDoItemDeVenda on CodigoLote. Only lots with at least one row there are
    ''' returned, and a lot with several such rows is returned once per row.
    ''' </summary>
    Public Function LISTAR_LOTES_JA_VENDIDOS_DESTE_PRODUTO(Codigo_Produto50 As String) As List(Of LoteEstoque27)
        '=========================
        'Função que lista os lotes deste produto que já tiveram vendas
        '======================
        'definindo ligação
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '==========================

        Dim ListaDeCampos0 As String = "L.CodigoLote, L.CodigoProduto, L.PrecoCompraUnitario, L.DataExpiracao, L.Username, L.QuantidadeInicial,"
        Dim ListaDeCampos1 As String = "L.Existencia, L.Historico, L.DataRegistoDiario, L.LotePadrao, L.CodigoFornecedor, L.NomeLote,"
        Dim ListaDeCampos2 As String = "L.DataCompra, L.PrecoCompraTotal, L.CustoAdicionalTotal, L.CustoAdicionalUnitario,"
        Dim ListaDeCampos3 As String = "L.NumeroDaFactura, L.CustosGeraisTotal, L.CustosDeArmazemTotal, L.UsuarioMesmo"
        ' ListaDeCampos4 holds the FROM list, an implicit join of the two tables. ListaDeCampos5
        ' holds the join condition appended to the WHERE, giving WHERE L.CodigoProduto = ? AND
        ' L.CodigoLote = K.CodigoLote.
        Dim ListaDeCampos4 As String = "tb03LoteProdutos as L, tb03DetalheLoteadoDoItemDeVenda K"
        Dim ListaDeCampos5 As String = " AND L.CodigoLote = K.CodigoLote"
        'A variável abaixo faz a união dos campos que deverão ser mostrados 
        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1 + ListaDeCampos2 + ListaDeCampos3
        'declarando a condição
        Dim Condicao As String = "L.CodigoProduto = ?" + ListaDeCampos5
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & ListaDeCampos4 & " WHERE " & Condicao & ""
        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        ' The product code is the only parameter; the join condition has no placeholder.
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader
        Dim Lista_De_lOTES As New List(Of LoteEstoque27)
        Dim cont As Integer = 0
        Dim objLote As LoteEstoque27
        Dim Utilidade As String
        While Resultado.Read
            '=========================================================================
            '=========================================================================
            '=========================================================================
            objLote = New LoteEstoque27(String_de_conexao_local80)
            '=================================================
            objLote.Id_Lote = Resultado(0)
            '=================================================
            objLote.CodigoProduto = Resultado(1)
            objLote.PrecoUnitarioDeCompra = Resultado(2)
            objLote.DataExpiracao = Resultado(3)
            objLote.UsernameRegisto = Resultado(4)
            objLote.QuantidadeInicial = Resultado(5)
            objLote.Existencia = Resultado(6)
            objLote.Historico = Resultado(7)
            objLote.DataRegisto = Resultado(8)
            objLote.LotePadrao = Resultado(9)
            objLote.CodigoFornecedor = Resultado(10)
            objLote.Nome_Lote = Resultado(11)
            objLote.DataCompra = Resultado(12)
            objLote.PrecoTotalCompra = Resultado(13)
            objLote.CustoAdicionalTotal = Resultado(14)
            objLote.CustoAdicionalUnitario = Resultado(15)
            objLote.NumeroDaFactura = Resultado(16)
            objLote.CustosGeraisTotal = Resultado(17)
            objLote.CustoDeArmazemTotal = Resultado(18)
            Utilidade = Resultado(19)
            Lista_De_lOTES.Add(objLote)
            cont = cont + 1
            '========================================================================
            '========================================================================
            '========================================================================

        End While


        Conexao.Close()

        Return Lista_De_lOTES
    End Function

    ''' <summary>
    ''' Reads NomeLote for one CodigoLote using the constructor's connection string; St50 plays no
    ''' part in the query. If no lot has that code, Read returns False and reading column 0 throws.
    ''' </summary>
    Public Function BUSCAR_NOME_DO_LOTE(St50 As String, CodigoLote50 As String) As String
        '=========================
        'Função que busca o nome do lote
        '======================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '==========================

        Dim ListaDeCampos As String = "NomeLote"

        Dim Condicao As String = "CodigoLote = ?"
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""

        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(CodigoLote50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader
        ' Only the first matching row is read, so with a duplicated CodigoLote the name is
        ' whichever row the database yields first.
        Resultado.Read()
        Dim Nome_de_lote As String = Resultado(0)
        Conexao.Close()
        Return Nome_de_lote
    End Function

    ''' <summary>
    ''' Creates a new lot row for a product, then refreshes the product's stock and expiry through
    ''' ACTUALIZAR_ESTATISTICA23.
    ''' </summary>
    Public Function INSERIR_PRODUTO_NO_ESTOQUE11(St50 As String, Codigo_Produto50 As String, Codigo_do_fornecedor50 As String, Preco_Compra50 As String, Data_Expiracao50 As Date, Data_Compra50 As String, Data_Registo50 As String, Comentario50 As String, username50 As String, Quantidade50 As Double, Preco_Compra_Total50 As Double, Custo_Adicional_Unitario50 As Double, Custo_Adicional_Total50 As Double, Numero_Factura80 As String, UsuarioMesmo50 As String) As Boolean
        '===================
        'Função que retorna nova numeração
        '==================
        Dim Nova_Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(Me.String_de_conexao_local80, "tb03LoteProdutos", "Numeracao")
        Dim Novo_Codigo As String = "Lt0" & Nova_Numeracao
        Dim Novo_Nome_Lote As String = "Ltote nº " & Nova_Numeracao
        '===================
        'definindo ligação
        '===================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Resultado As OleDbDataReader
        '==========================
        Dim DataFabricacao = Now.Date
        '==========================
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        '==========================
        Dim ListaDeCampos0 As String = "Numeracao, CodigoLote, CodigoProduto, PrecoCompraUnitario,"
        Dim ListaDeCampos1 As String = "DataExpiracao, Username, QuantidadeInicial, Existencia,"
        Dim ListaDeCampos2 As String = "Historico, DataRegistoDiario, LotePadrao, CodigoFornecedor,"
        Dim ListaDeCampos3 As String = "NomeLote, DataCompra, PrecoCompraTotal, CustoAdicionalTotal,"
        Dim ListaDeCampos4 As String = "CustoAdicionalUnitario, NumeroDaFactura, CustosGeraisTotal, CustosDeArmazemTotal, UsuarioMesmo, DataFabricacao"
        ' The stored PrecoCompraTotal is the Preco_Compra_Total50 argument multiplied by the
        ' quantity, so 12.5 and 10 give 125. The two additional-cost figures are stored as passed.
        Dim Preco_Compra_total As Double = Preco_Compra_Total50 * Quantidade50
        Dim Custo_Adicional_total As Double = Custo_Adicional_Total50
        Dim Custo_Adicional_unitario As Double = Custo_Adicional_Unitario50

        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1 + ListaDeCampos2 + ListaDeCampos3 + ListaDeCampos4

        ' The values mix literals spliced into the text (numbering, code, dates, quantities,
        ' amounts) with seven ? placeholders. Those placeholders take, in order, the product code,
        ' unit price, username, comment, supplier, invoice number and UsuarioMesmo.
        Dim ListaDeValores0 As String = "" & Nova_Numeracao & ",  '" & Novo_Codigo & "', ?, ?,"
        ' Quantidade50 goes into both QuantidadeInicial and Existencia, so a new lot starts with
        ' all of its stock available. Dates and numbers become text in the current culture's
        ' format before they reach the SQL.
        Dim ListaDeValores1 As String = " '" & Data_Expiracao50 & "', ?, '" & Quantidade50 & "', '" & Quantidade50 & "',"
        ' Data_Registo50 and Data_Compra50 arrive as strings and pass through CDate, which throws
        ' if the text is not a date in the current culture. LotePadrao is always written as Não.
        Dim ListaDeValores2 As String = "?, '" & CDate(Data_Registo50) & "', '" & "Não" & "', ?,"
        Dim ListaDeValores3 As String = " '" & Novo_Nome_Lote & "', '" & CDate(Data_Compra50) & "', '" & Preco_Compra_total & "', '" & Custo_Adicional_total & "',"
        ' CustosGeraisTotal and CustosDeArmazemTotal start at 0.
        Dim ListaDeValores4 As String = "'" & Custo_Adicional_unitario & "', ?,'0', '0', ?,"
        Dim ListaDeValores5 As String = "'" & DataFabricacao & "'"

        Dim ListaDeValores As String = ListaDeValores0 + ListaDeValores1 + ListaDeValores2 + ListaDeValores3 + ListaDeValores4 + ListaDeValores5

        Dim Insert As String = "INSERT INTO tb03LoteProdutos (" & ListaDeCampos & ") VALUES (" & ListaDeValores & ")"
        ''=============

        Comando.CommandText = Insert
        Comando.CommandType = CommandType.Text
        ' OleDb binds ? by position, so these seven additions must keep the placeholder order
        ' above. Nothing strings are sent as empty strings.
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Parameters.AddWithValue("?", If(Preco_Compra50, ""))
        Comando.Parameters.AddWithValue("?", If(username50, ""))
        Comando.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_do_fornecedor50, ""))
        Comando.Parameters.AddWithValue("?", If(Numero_Factura80, ""))
        Comando.Parameters.AddWithValue("?", If(UsuarioMesmo50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader

        Conexao.Close()
        ' Runs after the insert so the summed stock includes the new lot's quantity. Its Boolean
        ' does not affect the return, which is True whenever nothing threw.
        Dim Resultado_do_preenchimento As Boolean = LoteEstoque27.ACTUALIZAR_ESTATISTICA23(St50, Codigo_Produto50)
        Return True

    End Function
    ''' <summary>
    ''' Returns the lot's unit cost including additional cost, summed in SQL: PrecoCompraUnitario 10
    ''' and CustoAdicionalUnitario 1.5 give 11.5. A missing lot, or a null in either column, makes
    ''' Read or GetDouble throw instead of returning a value.
    ''' </summary>
    Public Function BUSCAR_PRECO_DE_COMPRA_DO_PRODUTO_DE_UM_LOTE(Codigo_LOTE50 As String) As Double
        '=========================
        'Função que busca o preço de compra unitário do lote, com custos adicionais
        '======================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '==========================

        Dim ListaDeCampos As String = "PrecoCompraUnitario + CustoAdicionalUnitario"

        Dim Condicao As String = "CodigoLote = ?"
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""

        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_LOTE50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader
        Resultado.Read()
        Dim Preco_compra As Double = Resultado.GetDouble(0)
        Conexao.Close()
        Return Preco_compra
    End Function

    ''' <summary>
    ''' Shared rewrite of one lot's editable fields, addressed by CodigoLote, on the database named
    ''' by St50.
    ''' </summary>
    Public Shared Function ACTUALIZAR_DADOS_DO_LOTE11(St50 As String, CodigoProduto50 As String, Codigo_Lote50 As String, Preco_Compra_Unitario50 As String, Datafabricacao50 As Date, Data_Expiracao50 As Date, Quantidade50 As Integer, Historico50 As String, Codigo_Fornecedor50 As String, Preco_total_de_Compra50 As Double, Custo_Adicional_unitario50 As Double, Custo_Adicional_total50 As Double, Numero_Factura50 As String, Custos_GeraisXML50 As Object, Custo_de_armazem80 As Double) As Boolean
        '==========================================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '=========================
        Dim ListaDeCampos0 As String = "PrecoCompraUnitario = ?, DataExpiracao = '" & Data_Expiracao50 & "', DataFabricacao = '" & Datafabricacao50 & "',"
        ' Existencia is set to the same value as QuantidadeInicial, so after this update the lot's
        ' available stock equals Quantidade50 whatever it held before. For example, a lot of 50
        ' with 20 left, updated with 50, shows 50 again.
        Dim ListaDeCampos1 As String = "QuantidadeInicial = " & Quantidade50 & ", Existencia = " & Quantidade50 & ","
        Dim ListaDeCampos2 As String = "Historico = ?, CodigoFornecedor = ?,"
        Dim ListaDeCampos3 As String = "PrecoCompraTotal = '" & Preco_total_de_Compra50 & "',"
        Dim ListaDeCampos4 As String = "CustoAdicionalTotal = '" & Custo_Adicional_total50 & "',"
        Dim ListaDeCampos5 As String = "CustoAdicionalUnitario = '" & Custo_Adicional_unitario50 & "', " &
                                        "NumeroDaFactura = ?, CustosGeraisTotal = ?, CustosDeArmazemTotal = '" & Custo_de_armazem80 & "'"

        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1 + ListaDeCampos2 + ListaDeCampos3 + ListaDeCampos4 + ListaDeCampos5
        Dim UpdateStatament As String = "UPDATE tb03LoteProdutos SET " & ListaDeCampos & " WHERE CodigoLote = ?"
        Comando.CommandText = UpdateStatament
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Preco_Compra_Unitario50, ""))
        Comando.Parameters.AddWithValue("?", If(Historico50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Fornecedor50, ""))
        Comando.Parameters.AddWithValue("?", If(Numero_Factura50, ""))
        ' Custos_GeraisXML50 can be any object. Convert.ToString turns Nothing into an empty
        ' string and other values into their text form.
        Comando.Parameters.AddWithValue("?", Convert.ToString(Custos_GeraisXML50))
        Comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader

        Dim LinhasAfectadas As Integer = Resultado.RecordsAffected
        Conexao.Close()
        ' Only exactly one updated row counts as success and triggers the product refresh. Zero
        ' rows (an unknown code) or several rows return False without refreshing.
        If LinhasAfectadas = 1 Then
            Dim Resultado_do_preenchimento As Boolean = LoteEstoque27.ACTUALIZAR_ESTATISTICA23(St50, CodigoProduto50)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Changes only the two additional-cost columns of one lot and returns True when exactly one
    ''' row changed. No product refresh follows, since ACTUALIZAR_ESTATISTICA23 works only from
    ''' stock and expiry.
    ''' </summary>
    Public Function ACTUALIZAR_SO_CUSTOS_ADICIONAIS_DO_LOTE(Codigo_Lote50 As String, Custo_Adicional_unitario50 As Double, Custo_Adicional_total50 As Double) As Boolean
        '==========================================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '=========================
        Dim ListaDeCampos0 As String = "CustoAdicionalTotal = '" & Custo_Adicional_total50 & "',"
        Dim ListaDeCampos1 As String = "CustoAdicionalUnitario = '" & Custo_Adicional_unitario50 & "'"
        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1
        Dim UpdateStatament As String = "UPDATE tb03LoteProdutos SET " & ListaDeCampos & " WHERE CodigoLote = ?"
        Comando.CommandText = UpdateStatament
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader

        Dim LinhasAfectadas As Integer = Resultado.RecordsAffected
        Conexao.Close()
        If LinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The date is formatted as text and wrapped in CDATE inside the SQL, so the database parses
    ''' it. Returns True only when exactly one row was updated. The product's stored expiry, set by
    ''' ACTUALIZAR_ESTATISTICA23, is not recomputed here.
    ''' </summary>
    Public Function ACTUALIZAR_DATA_DE_EXPIRACAO(IdLote50 As String, DataExpiracao50 As Date) As Boolean
        '===========================================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '===========================================
        Dim ListaDeCampos As String = "DataExpiracao = CDATE('" & DataExpiracao50 & "')"
        Dim UpdateStatament As String = "UPDATE tb03LoteProdutos SET " & ListaDeCampos & " WHERE CodigoLote = ?"
        Comando.CommandText = UpdateStatament
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(IdLote50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader

        Dim LinhasAfectadas As Integer = Resultado.RecordsAffected
        Conexao.Close()
        If LinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Lists every lot of a product in the short form. CodigoLote, PrecoCompra, DataExpiracao,
    ''' QuantidadeInicial and Existencia go into Id_Lote, PrecoUnitarioDeCompra, Data_Expiracao,
    ''' Existencia_Inicial and Existencia_Actual.
    ''' </summary>
    Public Function LISTAR_TODOS_LOTES_ORIGINAIS(Codigo_Produto50 As String) As List(Of LoteEstoque27)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '==========================

        Dim ListaDeCampos0 As String = "CodigoLote, PrecoCompra, DataExpiracao, QuantidadeInicial, Existencia, LetraDoLote"
        Dim ListaDeCampos1 As String = ""
        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1

        Dim Condicao As String = "CodigoProduto = ?"
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""

        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader
        Dim Lista_De_lOTES As New List(Of LoteEstoque27)
        Dim cont As Integer = 0
        Dim objLote As LoteEstoque27
        While Resultado.Read
            '=================================================
            objLote = New LoteEstoque27(String_de_conexao_local80)
            ' Typed getters do no conversion. GetString, GetDouble, GetDateTime and GetInt32 throw
            ' when the column holds another type or DBNull.
            objLote.Id_Lote = Resultado.GetString(0)
            objLote.PrecoUnitarioDeCompra = Resultado.GetDouble(1)
            objLote.Data_Expiracao = Resultado.GetDateTime(2)
            objLote.Existencia_Inicial = Resultado.GetInt32(3)
            objLote.Existencia_Actual = Resultado.GetInt32(4)
            '=================================================
            Lista_De_lOTES.Add(objLote)
            cont = cont + 1

        End While


        Conexao.Close()

        Return Lista_De_lOTES

    End Function

    ''' <summary>
    ''' Ordered by DataExpiracao ASC, so the first row is the lot with stock above zero that has
    ''' the earliest expiry date. When no lot holds stock, Nothing is returned.
    ''' </summary>
    Public Function BUSCAR_LOTE_MAIS_ANTIGO_NAO_VAZIO(Codigo_Produto50 As String) As LoteEstoque27
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '==========================

        Dim ListaDeCampos0 As String = "CodigoLote, PrecoCompra, DataExpiracao, QuantidadeInicial, Existencia, LetraDoLote"
        Dim ListaDeCampos1 As String = ""
        ' ORDER BY is kept apart and appended after the condition, since it must follow the WHERE
        ' clause.
        Dim ListaDeCampos2 As String = " ORDER BY DataExpiracao ASC"
        Dim ListaDeCampos As String = ListaDeCampos0 + ListaDeCampos1
        ' Lots with zero or negative stock are excluded, so an emptied lot with an older date is
        ' skipped.
        Dim Condicao As String = "CodigoProduto = ? AND Existencia > 0"
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ListaDeCampos2 & ""

        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader
        Dim Lista_De_lOTES As New List(Of LoteEstoque27)
        Dim cont As Integer = 0
        ' Closes the connection and returns Nothing when no stocked lot exists, so callers must
        ' check for Nothing.
        If Not Resultado.Read() Then
            Conexao.Close()
            Return Nothing
        End If
        cont = cont + 1
        ' Only the first row, the one with the earliest expiry, is read. When lots share a
        ' DataExpiracao, the database decides which one comes first.
        Dim objLote As New LoteEstoque27(String_de_conexao_local80)
        '=================================================
        objLote.Id_Lote = Resultado.GetString(0)
        objLote.PrecoUnitarioDeCompra = Resultado.GetDouble(1)
        objLote.Data_Expiracao = Resultado.GetDateTime(2)
        objLote.Existencia_Inicial = Resultado.GetInt32(3)
        objLote.Existencia_Actual = Resultado.GetInt32(4)
        Lista_De_lOTES.Add(objLote)
        Conexao.Close()

        Return objLote
    End Function

    ''' <summary>
    ''' Recomputes the product-level figures from its lots in three steps: total stock above zero,
    ''' earliest expiry among stocked lots, then one write through
    ''' ProdutoLixoLixoLixo.ACTUALIZAR_DATA_DE_EXPIRACAO_E_STOCK. Each step opens its own
    ''' connection. Stocked lots of 5 and 12 units give stock 17 and the earlier of their two expiry
    ''' dates.
    ''' </summary>
    Public Shared Function ACTUALIZAR_ESTATISTICA23(St50 As String, CodigoProduto50 As String) As Boolean
        Dim Existencia_actual As Integer = LoteEstoque27.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(St50, CodigoProduto50)
        Dim Data_expiracao As Date = LoteEstoque27.BUSCAR_DATA_EXPIRACAO_DO_LOTE_MAIS_ANTIGO(St50, CodigoProduto50)
        ' A product without stocked lots is written with stock 0 and an expiry 90 days after
        ' today.
        Dim ResultadoAbaixoDescrito As Boolean = ProdutoLixoLixoLixo.ACTUALIZAR_DATA_DE_EXPIRACAO_E_STOCK(St50, CodigoProduto50, Data_expiracao, Existencia_actual)
        If ResultadoAbaixoDescrito = True Then
            Return True
        Else : Return False
        End If
    End Function
    ''' <summary>
    ''' Returns the earliest DataExpiracao among the product's lots with stock above zero.
    ''' </summary>
    Public Shared Function BUSCAR_DATA_EXPIRACAO_DO_LOTE_MAIS_ANTIGO(St50 As String, Codigo_Produto50 As String) As Date
        ' Counting first guarantees that the Read below finds a row; with an empty result, reading
        ' Resultado(0) would throw.
        Dim ObterLote As Boolean = LoteEstoque27.EXISTE_LOTE_NAO_VAZIO(St50, Codigo_Produto50)
        If (ObterLote = True) Then
            Dim Conexao As New OleDbConnection
            Dim Comando As New OleDbCommand
            Conexao.ConnectionString = St50
            Conexao.Open()
            Dim Resultado As OleDbDataReader
            '==========================

            Dim ListaDeCampos0 As String = "DataExpiracao"
            Dim ListaDeCampos2 As String = " ORDER BY DataExpiracao ASC"
            Dim ListaDeCampos As String = ListaDeCampos0
            Dim Condicao As String = "CodigoProduto = ? AND Existencia > 0"
            Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ListaDeCampos2 & ""

            Comando.CommandText = SelectTopComWhere
            Comando.CommandType = CommandType.Text
            Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
            Comando.Connection = Conexao
            Resultado = Comando.ExecuteReader
            Resultado.Read()
            ' Rows are sorted ascending, so the first one holds the earliest date.
            Dim data_expiracao As Date = Resultado(0)
            Conexao.Close()
            Return data_expiracao
        Else
            ' With no stocked lot, the method falls back to today's date at midnight plus 90 days.
            Dim Data_expiracao As Date
            Dim data As Date = Now
            data = data.Date
            Data_expiracao = data.AddDays(90)
            Return Data_expiracao
        End If
    End Function


    ''' <summary>
    ''' Returns True when at least one lot of the product has Existencia above zero.
    ''' </summary>
    Public Shared Function EXISTE_LOTE_NAO_VAZIO(St50 As String, CodigoProduto50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '=========================

        Dim Condicao As String = " WHERE " + "CodigoProduto = ? AND Existencia > 0"
        Dim SelectTopComWhere As String = "SELECT " & "COUNT(CodigoProduto)" & " FROM " & "tb03LoteProdutos" & "" & Condicao & ""

        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        Comando.Connection = Conexao

        Resultado = Comando.ExecuteReader

        Resultado.Read()
        ' COUNT always yields one row, so Read succeeds even when nothing matches, and num is then
        ' 0.
        Dim num As Integer = Resultado(0)
        Conexao.Close()
        If num > 0 Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes a lot by code and returns True when one or more rows were removed, whereas the
    ''' updates require exactly one. No product refresh follows, so the figures kept by
    ''' ACTUALIZAR_ESTATISTICA23 still include the deleted lot until that routine runs again.
    ''' </summary>
    Public Function EXCLUIR_ESTE_LOTE(Codigo_Lote50 As String) As Boolean
        '=========================
        'Função que permitira excluir um lote da tabela tb03LoteProdutos
        '======================
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '=========================
        Dim SqlDelete As String = "DELETE FROM " & "tb03LoteProdutos" & " WHERE " & "CodigoLote" & " = " & "?"
        Comando.CommandText = SqlDelete
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        Comando.Connection = Conexao

        Resultado = Comando.ExecuteReader

        Dim linhasAfectadas As Integer = Resultado.RecordsAffected
        Conexao.Close()
        If linhasAfectadas >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Sums stock over the product's lots on the client side. Lots at or below zero are filtered
    ''' out, so lots of 5, 0 and 12 give 17, and a product with no lots gives 0.
    ''' </summary>
    Public Shared Function BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(St50 As String, Codigo_Produto50 As String) As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Resultado As OleDbDataReader
        '=========================
        Dim Quantidade As Integer = 0

        Dim ListaDeCampos0 As String = "Existencia"

        Dim Condicao As String = "CodigoProduto = ? AND Existencia > 0"
        Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos0 & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""

        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader

        While Resultado.Read
            ' Integer addition is overflow-checked, so a total above Integer.MaxValue throws
            ' instead of wrapping.
            Quantidade = Quantidade + Resultado.GetInt32(0)
        End While
        Conexao.Close()
        Return Quantidade
    End Function
    ''' <summary>
    ''' Returns True when any lot of the product exists, empty or not, so an emptied lot still
    ''' counts as an entry.
    ''' </summary>
    Public Shared Function JA_HOUVE_ENTRADA_DESTE_PRODUTO(St50 As String, Codigo_Produto50 As String) As Boolean
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Resultado As OleDbDataReader

        Dim Condicao As String = "CodigoProduto = ?"
        Dim SelectTopComWhere As String = "SELECT " & "count(CodigoLote)" & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""
        Comando.CommandText = SelectTopComWhere
        Comando.CommandType = CommandType.Text
        Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Comando.Connection = Conexao
        Resultado = Comando.ExecuteReader

        Resultado.Read()
        Dim Numero_de_entradas As Integer = Resultado(0)
        Conexao.Close()
        If Numero_de_entradas > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns the latest DataRegistoDiario of the product's lots as text, or the literal Sem
    ''' entradas when the product has none.
    ''' </summary>
    Public Function BUSCAR_DATA_DA_ULTIMA_ENTRADA(St50 As String, Codigo_Produto50 As String) As String
        ' The existence check uses St50, while the MAX query below uses the constructor's string.
        ' Both must name the same database for the check to guarantee a row to read.
        Dim VerificarSeExisteAEntrada As Boolean = JA_HOUVE_ENTRADA_DESTE_PRODUTO(St50, Codigo_Produto50)
        If (VerificarSeExisteAEntrada = True) Then
            Dim Conexao As New OleDbConnection
            Dim Comando As New OleDbCommand

            Conexao.ConnectionString = Me.String_de_conexao_local80
            Conexao.Open()

            Dim Resultado As OleDbDataReader
            '=========================
            Dim Condicao As String = "CodigoProduto = ?"
            Dim SelectTopComWhere As String = "SELECT " & "MAX(DataRegistoDiario)" & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""
            Comando.CommandText = SelectTopComWhere
            Comando.CommandType = CommandType.Text
            Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
            Comando.Connection = Conexao
            Resultado = Comando.ExecuteReader
            Resultado.Read()
            ' The DateTime is converted to String in the current culture's format on assignment. A
            ' null MAX, where every DataRegistoDiario is empty, makes GetDateTime throw.
            Dim DataDaUltimaEntrada As String = Resultado.GetDateTime(0)
            Conexao.Close()
            Return DataDaUltimaEntrada
        Else
            Return "Sem entradas"
        End If


    End Function
    ''' <summary>
    ''' Returns the maximum, minimum or average of unit price plus unit additional cost over the
    ''' product's lots that still have stock.
    ''' </summary>
    Public Shared Function BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(St50 As String, Codigo_Produto50 As String, Unidade_Min_Max_ou_Med50 As String) As Double
        Dim QuantidadeExistenteNoStock As Integer = LoteEstoque27.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(St50, Codigo_Produto50)
        ' Without stock nothing is queried and 0.0 is returned, the same value returned for an
        ' unrecognised mode.
        If QuantidadeExistenteNoStock > 0 Then
            Dim Funcao As String = "Vazio"
            ' UCase makes the choice case-insensitive, so max, Max and MAX all select Max. MED
            ' maps to the SQL AVG function, and any other text leaves Vazio.
            If UCase(Unidade_Min_Max_ou_Med50) = "MAX" Then
                Funcao = "Max"
            ElseIf UCase(Unidade_Min_Max_ou_Med50) = "MIN" Then
                Funcao = "Min"
            ElseIf UCase(Unidade_Min_Max_ou_Med50) = "MED" Then
                Funcao = "AVG"
            End If
            If Funcao <> "Vazio" Then
                Dim Conexao As New OleDbConnection
                Dim Comando As New OleDbCommand
                Conexao.ConnectionString = St50
                Conexao.Open()
                Dim Resultado As OleDbDataReader
                '=========================
                Dim ListaDeCampos As String = Funcao & "(PrecoCompraUnitario + CustoAdicionalUnitario)"
                ' Uses the same stock filter as
                ' BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA, so emptied lots do
                ' not affect the price.
                Dim Condicao As String = "CodigoProduto = ? AND Existencia > 0"
                Dim SelectTopComWhere As String = "SELECT " & ListaDeCampos & " FROM " & "tb03LoteProdutos" & " WHERE " & Condicao & ""
                Comando.CommandText = SelectTopComWhere
                Comando.CommandType = CommandType.Text
                Comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
                Comando.Connection = Conexao
                Resultado = Comando.ExecuteReader
                Resultado.Read()
                Dim Data As Double = Resultado.GetDouble(0)
                Conexao.Close()
                Return Data
            Else
                Return 0.0
            End If

        Else
            Return 0.0
        End If


    End Function

End Class
