' Reads and writes stock-lot rows of tb03LoteProdutos through OleDb. A LoteEstoque instance is
' both a row holder, filled by the listing and lookup methods, and the gateway that runs the
' queries with the connection string given to its constructor. Each method that queries the
' database opens its own OleDbConnection and closes it once the rows are read. Filters and text
' values go through positional ? placeholders bound in order, with Nothing sent as ""; dates and
' numbers are concatenated into the SQL as text. After a lot is inserted or fully updated,
' ACTUALIZAR_ESTATISTICA23 recomputes the product's total stock and earliest expiry from the
' non-empty lots and hands both to ProdutoLixoLixoLixo.
Imports System.Data.OleDb

Public Class LoteEstoque

    ''' <summary>
    ''' Holds the CodigoLote column, the key used by every per-lot update, delete and lookup below.
    ''' </summary>
    Public Property Id_Lote As String

    Public Property Nome_Lote As String

    ''' <summary>
    ''' Existencia_Inicial, Existencia_Actual and Data_Expiracao are filled only by
    ''' LISTAR_TODOS_LOTES_ORIGINAIS and BUSCAR_LOTE_MAIS_ANTIGO_NAO_VAZIO. The two full listings
    ''' fill QuantidadeInicial, Existencia and DataExpiracao instead, so a caller must read the set
    ''' that matches the method that built the lot.
    ''' </summary>
    Public Property Existencia_Inicial As Integer

    Public Property Existencia_Actual As Integer

    Public Property Data_Expiracao As Date

    Public Property Data_Compra As Date

    Public Property CodigoProduto As String

    Public Property PrecoUnitarioDeCompra As Double

    Public Property DataExpiracao As Date

    Public Property UsernameRegisto As String

    Public Property QuantidadeInicial As Integer

    ''' <summary>
    ''' Typed as String, so the full listings store the numeric Existencia column here as text.
    ''' </summary>
    Public Property Existencia As String

    Public Property Historico As String

    ''' <summary>
    ''' Receives the DataRegistoDiario column converted to text by the full listings.
    ''' </summary>
    Public Property DataRegisto As String

    Public Property LotePadrao As Boolean

    Public Property CodigoFornecedor As String

    Public Property NomeFornecedor As String

    Public Property DataCompra As Date

    Public Property PrecoTotalCompra As Double


    Public Property CustoAdicionalTotal As Double

    ''' <summary>
    ''' Added to PrecoCompraUnitario by the cost queries, giving the lot's full unit cost.
    ''' </summary>
    Public Property CustoAdicionalUnitario As Double

    Public Property NumeroDaFactura As String

    Public Property CustosGeraisTotal As Double
    ''' <summary>
    ''' Filled from the CustosDeArmazemTotal column, whose name differs from this property's name.
    ''' </summary>
    Public Property CustoDeArmazemTotal As Double

    'esta é uma variavelque tem a string de conexao local
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Every database method reads this stored string, and the lots built by the listings get the
    ''' same string, so a returned lot can run queries against the same database.
    ''' </summary>
    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Returns every lot of the product, empty ones included, in the order the database returns
    ''' them; with no match the list is empty. Values come from the reader by ordinal and are
    ''' converted implicitly, so a NULL in any read column raises a cast error.
    ''' </summary>
    Function LISTAR_LOTES_DESTE_PRODUTO(Codigo_Produto50 As String) As List(Of LoteEstoque)
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()

        Dim mydreader As OleDbDataReader

        ' The pieces are joined without separators, so each one except the last must end with a
        ' comma. The 20 names, in order, fix the ordinals 0 to 19 read in the loop below.
        Dim Campos1 As String = "CodigoLote, CodigoProduto, PrecoCompraUnitario, DataExpiracao,"
        Dim Campos2 As String = "Username, QuantidadeInicial,Existencia, Historico,"
        Dim Campos3 As String = "DataRegistoDiario, LotePadrao, CodigoFornecedor, NomeLote,"
        Dim Campos4 As String = "DataCompra, PrecoCompraTotal, CustoAdicionalTotal, CustoAdicionalUnitario,"
        Dim Campos5 As String = "NumeroDaFactura, CustosGeraisTotal, CustosDeArmazemTotal, UsuarioMesmo"

        Dim Todos_Campos As String = Campos1 + Campos2 + Campos3 + Campos4 + Campos5

        Dim dados100 As String
        dados100 = "CodigoProduto = ?"

        Dim SQL As String = "SELECT " + Todos_Campos + " FROM tb03LoteProdutos WHERE " + dados100 + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        ' OleDb binds parameters by position, not by name, so this single value fills the only ?.
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        mydreader = cmd.ExecuteReader()

        Dim LOTES As New List(Of LoteEstoque)
        Dim i As Integer = 0
        While mydreader.Read()
            i = i + 1
            Dim Lote As LoteEstoque = New LoteEstoque(String_de_conexao_local80)
            ' Ordinal mapping: 0 CodigoLote to Id_Lote, 11 NomeLote to Nome_Lote, 17
            ' CustosGeraisTotal, 18 CustosDeArmazemTotal. Reordering the SELECT list would shift
            ' all of these.
            Lote.Id_Lote = mydreader(0)
            Lote.CodigoProduto = mydreader(1)
            Lote.PrecoUnitarioDeCompra = mydreader(2)
            Lote.DataExpiracao = mydreader(3)
            Lote.UsernameRegisto = mydreader(4)
            Lote.QuantidadeInicial = mydreader(5)
            Lote.Existencia = mydreader(6)
            Lote.Historico = mydreader(7)
            Lote.DataRegisto = mydreader(8)
            Lote.LotePadrao = mydreader(9)
            Lote.CodigoFornecedor = mydreader(10)
            Lote.Nome_Lote = mydreader(11)
            Lote.DataCompra = mydreader(12)
            Lote.PrecoTotalCompra = mydreader(13)
            Lote.CustoAdicionalTotal = mydreader(14)
            Lote.CustoAdicionalUnitario = mydreader(15)
            Lote.NumeroDaFactura = mydreader(16)
            Lote.CustosGeraisTotal = mydreader(17)
            Lote.CustoDeArmazemTotal = mydreader(18)
            ' Column 19, UsuarioMesmo, is read into a local only and is not kept on the lot.
            Dim ss As String = mydreader(19)

            LOTES.Add(Lote)
        End While
        Conexao_local.Close()
        Return LOTES
    End Function


    ''' <summary>
    ''' Joins each lot with tb03DetalheLoteadoDoItemDeVenda on CodigoLote, so lots with no sale
    ''' detail are left out. A lot appears once per matching detail row: a lot used in three sale
    ''' items comes back three times.
    ''' </summary>
    Function LISTAR_LOTES_JA_VENDIDOS_DESTE_PRODUTO(Codigo_Produto50 As String) As List(Of LoteEstoque)

        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()

        Dim mydreader As OleDbDataReader

        Dim Campos1 As String = "L.CodigoLote, L.CodigoProduto, L.PrecoCompraUnitario, L.DataExpiracao, L.Username, L.QuantidadeInicial,"
        Dim Campos2 As String = "L.Existencia, L.Historico, L.DataRegistoDiario, L.LotePadrao, L.CodigoFornecedor, L.NomeLote,"
        Dim Campos3 As String = "L.DataCompra, L.PrecoCompraTotal, L.CustoAdicionalTotal, L.CustoAdicionalUnitario,"
        Dim Campos4 As String = "L.NumeroDaFactura, L.CustosGeraisTotal, L.CustosDeArmazemTotal, L.UsuarioMesmo"
        Dim Tabelas102 As String = "tb03LoteProdutos as L, tb03DetalheLoteadoDoItemDeVenda as K"
        ' The join condition is appended to the product filter after the placeholder, so the
        ' product code stays the only bound parameter.
        Dim Join1 As String = " AND L.CodigoLote = K.CodigoLote"
        Dim Todos_Campos As String = Campos1 + Campos2 + Campos3 + Campos4

        Dim dados100 As String
        dados100 = "L.CodigoProduto = ?" + Join1

        Dim SQL As String = "SELECT " + Todos_Campos + " FROM " + Tabelas102 + " WHERE " + dados100 + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        mydreader = cmd.ExecuteReader()

        Dim LOTES As New List(Of LoteEstoque)
        Dim i As Integer = 0
        While mydreader.Read()
            i = i + 1
            Dim Lote As LoteEstoque = New LoteEstoque(String_de_conexao_local80)
            Lote.Id_Lote = mydreader(0)
            Lote.CodigoProduto = mydreader(1)
            Lote.PrecoUnitarioDeCompra = mydreader(2)
            Lote.DataExpiracao = mydreader(3)
            Lote.UsernameRegisto = mydreader(4)
            Lote.QuantidadeInicial = mydreader(5)
            Lote.Existencia = mydreader(6)
            Lote.Historico = mydreader(7)
            Lote.DataRegisto = mydreader(8)
            Lote.LotePadrao = mydreader(9)
            Lote.CodigoFornecedor = mydreader(10)
            Lote.Nome_Lote = mydreader(11)
            Lote.DataCompra = mydreader(12)
            Lote.PrecoTotalCompra = mydreader(13)
            Lote.CustoAdicionalTotal = mydreader(14)
            Lote.CustoAdicionalUnitario = mydreader(15)
            Lote.NumeroDaFactura = mydreader(16)
            Lote.CustosGeraisTotal = mydreader(17)
            Lote.CustoDeArmazemTotal = mydreader(18)
            Dim ss As String = mydreader(19)

            LOTES.Add(Lote)
        End While
        Conexao_local.Close()
        Return LOTES
    End Function


    ''' <summary>
    ''' Returns NomeLote from the first row with the given CodigoLote. St50 plays no part in the
    ''' query. When no lot has the code, Read returns False and reading column 0 throws.
    ''' </summary>
    Function BUSCAR_NOME_DO_LOTE(St50 As String, CodigoLote50 As String) As String
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim Campos1 As String = "NomeLote"
        Dim ClausulaWhere As String = "CodigoLote = ?"
        Dim SQL As String = "SELECT " + Campos1 + " FROM tb03LoteProdutos WHERE " + ClausulaWhere + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(CodigoLote50, ""))

        mydreader = cmd.ExecuteReader()

        mydreader.Read()

        Dim NomeLote As String = mydreader(0)

        Conexao_local.Close()

        Return NomeLote


    End Function

    ''' <summary>
    ''' Creates a lot from a purchase. It takes the next Numeracao value, inserts one row with
    ''' placeholders and text literals, then refreshes the product's stock and expiry. It returns
    ''' True whenever no exception is raised.
    ''' </summary>
    Function INSERIR_PRODUTO_NO_ESTOQUE11(Codigo_Produto50 As String, Codigo_do_fornecedor50 As String,
                                          Preco_Compra50 As String, Data_Expiracao50 As Date,
                                          Data_Compra50 As String, Data_Registo50 As String, Comentario50 As String,
                                          username50 As String, Quantidade50 As Double, Preco_Compra_Total50 As Double,
                                          Custo_Adicional_Unitario50 As Double, Custo_Adicional_Total50 As Double,
                                          Numero_Factura80 As String, UsuarioMesmo50 As String) As Boolean

        ' The new number drives both names. For 7, CodigoLote becomes "Lt07" and NomeLote "Ltote
        ' nº 7"; for 12, "Lt012". Nome_Lote goes into the CodigoLote column and TTT into NomeLote.
        Dim Numero_Lote As Integer = Torvalor.JalviZa.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03LoteProdutos", "Numeracao")
        Dim Nome_Lote As String = "Lt0" & Numero_Lote
        Dim TTT As String = "Ltote nº " & Numero_Lote

        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand

        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader


        ' The 21 columns must match the 21 values of Dados200 to Dados204 position by position.
        ' Seven of those values are ?, bound below in this order: CodigoProduto,
        ' PrecoCompraUnitario, Username, Historico, CodigoFornecedor, NumeroDaFactura,
        ' UsuarioMesmo.
        Dim Campos1 As String = "Numeracao, CodigoLote, CodigoProduto, PrecoCompraUnitario,"
        Dim Campos2 As String = "DataExpiracao, Username, QuantidadeInicial, Existencia,"
        Dim Campos3 As String = "Historico, DataRegistoDiario, LotePadrao, CodigoFornecedor,"
        Dim Campos4 As String = "NomeLote, DataCompra, PrecoCompraTotal, CustoAdicionalTotal,"
        Dim Campos5 As String = "CustoAdicionalUnitario, NumeroDaFactura, CustosGeraisTotal, CustosDeArmazemTotal, UsuarioMesmo"

        Dim Preco_Compra_total As Double = Preco_Compra_Total50 * Quantidade50

        ' A new lot always starts with zero general and warehouse costs;
        ' ACTUALIZAR_DADOS_DO_LOTE11 is what sets them later.
        Dim Custos_gerais As Double = 0
        Dim Custo_de_armazem As Double = 0


        Dim Coluns As String = Campos1 & Campos2 & Campos3 & Campos4 & Campos5

        Dim Dados200 As String
        Dim Dados201 As String
        Dim Dados202 As String
        Dim Dados203 As String
        Dim Dados204 As String
        Dim Dados205 As String

        Dados200 = Numero_Lote & ",  '" & Nome_Lote & "', ?, ?,"
        ' QuantidadeInicial and Existencia both get Quantidade50, so a new lot starts full. The
        ' date and numbers enter the SQL in their current-culture text form inside quotes.
        Dados201 = " '" & Data_Expiracao50 & "', ?, '" & Quantidade50 & "', '" & Quantidade50 & "',"
        ' CDate parses the registration and purchase date strings first, so a string it cannot
        ' read throws before the INSERT runs. LotePadrao is always written as the literal "Não".
        Dados202 = "?, '" & CDate(Data_Registo50) & "', '" & "Não" & "', ?,"
        Dados203 = " '" & TTT & "', '" & CDate(Data_Compra50) & "', '" & Preco_Compra_total & "', '" & Custo_Adicional_Total50 & "',"
        Dados204 = "'" & Custo_Adicional_Unitario50 & "', ?,'" & Custos_gerais & "', '" & Custo_de_armazem & "', ?"
        Dados205 = ""

        Dim Dados201c As String = Dados200 + Dados201 + Dados202 + Dados203 + Dados204 + Dados205

        Dim SQL As String
        SQL = "INSERT INTO tb03LoteProdutos (" & Coluns & ") VALUES (" & Dados201c & ")"
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        ' This order must follow the ? marks in the VALUES text; swapping two lines would store
        ' each value in the other's column.
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        cmd.Parameters.AddWithValue("?", If(Preco_Compra50, ""))
        cmd.Parameters.AddWithValue("?", If(username50, ""))
        cmd.Parameters.AddWithValue("?", If(Comentario50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_do_fornecedor50, ""))
        cmd.Parameters.AddWithValue("?", If(Numero_Factura80, ""))
        cmd.Parameters.AddWithValue("?", If(UsuarioMesmo50, ""))

        ' ExecuteReader runs the INSERT; no rows are read back.
        mydreader = cmd.ExecuteReader()

        Conexao_local.Close()

        Dim Lote_act As LoteEstoque = New LoteEstoque(String_de_conexao_local80)
        ' Refreshes the product totals through a fresh instance. For example, existing lots
        ' holding 5 and 0 units plus this lot's 10 give a stored stock of 15. The Boolean result
        ' is not used.
        Dim xxxxx As Boolean = Lote_act.ACTUALIZAR_ESTATISTICA23(String_de_conexao_local80, Codigo_Produto50)

        Return True

    End Function


    ''' <summary>
    ''' Returns the unit purchase price plus the unit additional cost.
    ''' </summary>
    Function BUSCAR_PRECO_DE_COMPRA_DO_PRODUTO_DE_UM_LOTE(Codigo_LOTE50 As String) As Double
        ' Only the first matching row is read. If the code matches no lot, or either column is
        ' NULL so the sum is NULL, GetDouble throws. Example: 100 + 12.5 returns 112.5.
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim Campos1 As String = "PrecoCompraUnitario + CustoAdicionalUnitario"

        Dim ClausulaWhere As String = "CodigoLote = ?"

        Dim SQL As String = "SELECT " + Campos1 + " FROM tb03LoteProdutos WHERE " + ClausulaWhere + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_LOTE50, ""))

        mydreader = cmd.ExecuteReader()

        mydreader.Read()
        Dim preco_de_compra As Double = mydreader.GetDouble(0)

        Conexao_local.Close()
        Return preco_de_compra
    End Function


    ''' <summary>
    ''' Overwrites a lot's purchase data by CodigoLote. QuantidadeInicial and Existencia are both
    ''' reset to Quantidade50, which replaces whatever stock the lot currently shows.
    ''' CodigoProduto50 is not part of the WHERE clause; it only selects which product gets
    ''' refreshed afterwards.
    ''' </summary>
    Function ACTUALIZAR_DADOS_DO_LOTE11(CodigoProduto50 As String, Codigo_Lote50 As String, Preco_Compra_Unitario50 As String,
                                      Data_Expiracao50 As Date, Quantidade50 As Integer, Historico50 As String,
                                      Codigo_Fornecedor50 As String, Preco_total_de_Compra50 As Double,
                                      Custo_Adicional_unitario50 As Double, Custo_Adicional_total50 As Double,
                                      Numero_Factura50 As String,
                                      Custos_GeraisXML50 As Object, Custo_de_armazem80 As Double) As Boolean

        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader


        ' Six ? marks appear in this order: PrecoCompraUnitario, Historico, CodigoFornecedor,
        ' NumeroDaFactura, CustosGeraisTotal, then CodigoLote in the WHERE clause. The parameters
        ' below follow the same order.
        Dim ACT1 As String = "PrecoCompraUnitario = ?, DataExpiracao = '" & Data_Expiracao50 & "',"
        Dim ACT2 As String = "QuantidadeInicial = " & Quantidade50 & ", Existencia = " & Quantidade50 & ","
        Dim ACT3 As String = "Historico = ?, CodigoFornecedor = ?,"
        Dim ACT4 As String = "PrecoCompraTotal = '" & Preco_total_de_Compra50 & "',"
        Dim ACT5 As String = "CustoAdicionalTotal = '" & Custo_Adicional_total50 & "',"
        Dim ACT6 As String = "CustoAdicionalUnitario = '" & Custo_Adicional_unitario50 & "', NumeroDaFactura = ?, CustosGeraisTotal = ?, CustosDeArmazemTotal = '" & Custo_de_armazem80 & "'"

        Dim Todas_Actualizacoes As String = ACT1 + ACT2 + ACT3 + ACT4 + ACT5 + ACT6

        Dim Expressao_Where As String = "CodigoLote = ?"

        Dim SQL As String = "UPDATE tb03LoteProdutos SET " + Todas_Actualizacoes + " WHERE " + Expressao_Where + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Preco_Compra_Unitario50, ""))
        cmd.Parameters.AddWithValue("?", If(Historico50, ""))
        cmd.Parameters.AddWithValue("?", If(Codigo_Fornecedor50, ""))
        cmd.Parameters.AddWithValue("?", If(Numero_Factura50, ""))
        ' The parameter is an Object, so the fallback is wrapped with CObj to keep both branches
        ' of If as Object. Nothing is sent as an empty string.
        cmd.Parameters.AddWithValue("?", If(Custos_GeraisXML50, CObj("")))
        ' The WHERE placeholder comes last in the SQL text, so its parameter must be added last.
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))

        mydreader = cmd.ExecuteReader()
        Dim RecordsAffected As Integer = mydreader.RecordsAffected
        Conexao_local.Close()
        ' Product statistics are refreshed only when exactly one row changed. An unknown code
        ' gives 0 rows and returns False with no refresh.
        If RecordsAffected = 1 Then
            ACTUALIZAR_ESTATISTICA23(String_de_conexao_local80, CodigoProduto50)

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Changes only the two additional-cost columns of one lot. Stock and expiry stay as they were,
    ''' so no statistics refresh follows. It returns True only when exactly one row was updated.
    ''' </summary>
    Function ACTUALIZAR_SO_CUSTOS_ADICIONAIS_DO_LOTE(Codigo_Lote50 As String, Custo_Adicional_unitario50 As Double, Custo_Adicional_total50 As Double) As Boolean

        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader


        Dim ACT1 As String = "CustoAdicionalTotal = '" & Custo_Adicional_total50 & "',"
        Dim ACT2 As String = "CustoAdicionalUnitario = '" & Custo_Adicional_unitario50 & "'"

        Dim Todas_Actualizacoes As String = ACT1 + ACT2
        Dim Expressao_Where As String = "CodigoLote = ?"

        Dim SQL As String = "UPDATE tb03LoteProdutos SET " + Todas_Actualizacoes + " WHERE " + Expressao_Where + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))

        mydreader = cmd.ExecuteReader()
        Dim RecordsAffected As Integer = mydreader.RecordsAffected
        Conexao_local.Close()
        If RecordsAffected = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Function ACTUALIZAR_DATA_DE_EXPIRACAO(IdLote50 As String, DataExpiracao50 As Date) As Boolean
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader


        ' The date is written as text and converted back by CDATE inside the SQL, so its text form
        ' must be readable by the database.
        Dim SETx1 As String = "DataExpiracao = CDATE('" & DataExpiracao50 & "')"
        Dim Expressao_Where As String = "CodigoLote = ?"

        Dim SQL As String = "UPDATE tb03LoteProdutos SET " + SETx1 + " WHERE " + Expressao_Where + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(IdLote50, ""))

        ' Unlike ACTUALIZAR_DADOS_DO_LOTE11, the product-level expiry is not refreshed here.
        mydreader = cmd.ExecuteReader()
        Dim RecordsAffected As Integer = mydreader.RecordsAffected
        Conexao_local.Close()
        If RecordsAffected = 1 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Lists all lots of the product, empty ones included, with only five values per lot. Typed
    ''' getters are used, so the columns must really be text, Double, DateTime, Int32 and Int32 in
    ''' that order, or a cast error is raised. The sixth column, LetraDoLote, is selected but not
    ''' read.
    ''' </summary>
    Function LISTAR_TODOS_LOTES_ORIGINAIS(Codigo_Produto50 As String) As List(Of LoteEstoque)
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim Campos1 As String = "CodigoLote, PrecoCompra, DataExpiracao, QuantidadeInicial, Existencia, LetraDoLote"
        Dim Campos2 As String = ""

        Dim Campos10 As String = Campos1 + Campos2
        Dim ClausulaWhere As String = "CodigoProduto = ?"


        Dim SQL As String = "SELECT " + Campos10 + " FROM tb03LoteProdutos WHERE " + ClausulaWhere + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        mydreader = cmd.ExecuteReader()

        Dim LOTES As New List(Of LoteEstoque)
        Dim i As Integer = 0

        While mydreader.Read()
            i = i + 1
            Dim LOTE_RECEBIDO As New LoteEstoque(Me.String_de_conexao_local80)

            LOTE_RECEBIDO.Id_Lote = mydreader.GetString(0)
            LOTE_RECEBIDO.PrecoUnitarioDeCompra = mydreader.GetDouble(1)
            LOTE_RECEBIDO.Data_Expiracao = mydreader.GetDateTime(2)
            LOTE_RECEBIDO.Existencia_Inicial = mydreader.GetInt32(3)
            LOTE_RECEBIDO.Existencia_Actual = mydreader.GetInt32(4)

            LOTES.Add(LOTE_RECEBIDO)

        End While

        Conexao_local.Close()

        Return LOTES
    End Function

    ''' <summary>
    ''' The returned lot carries only the id, price, expiry, initial stock and current stock, and it
    ''' is Nothing when no lot holds stock. Among lots sharing the earliest date, the query does not
    ''' fix which one comes first. Example: lots expiring in March with 0 units, May with 4 and July
    ''' with 9 give the May lot.
    ''' </summary>
    Function BUSCAR_LOTE_MAIS_ANTIGO_NAO_VAZIO(Codigo_Produto50 As String) As LoteEstoque
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim Campos1 As String = "CodigoLote, PrecoCompra, DataExpiracao, QuantidadeInicial, Existencia, LetraDoLote"
        Dim Campos2 As String = ""

        Dim Campos10 As String = Campos1 + Campos2
        Dim ClausulaWhere As String = "CodigoProduto = ? AND Existencia > 0"

        ' ASC puts the non-empty lot with the earliest expiry date first, and only that first row
        ' is read.
        Dim SQL As String = "SELECT " + Campos10 + " FROM tb03LoteProdutos WHERE " + ClausulaWhere + " ORDER BY DataExpiracao ASC" + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        mydreader = cmd.ExecuteReader()

        Dim LOTES As New List(Of LoteEstoque)
        Dim i As Integer = 0

        ' When no lot holds stock, Read returns False and Nothing is returned.
        If Not mydreader.Read() Then
            Conexao_local.Close()
            Return Nothing
        End If
        i = i + 1
        Dim LOTE_RECEBIDO As New LoteEstoque(Me.String_de_conexao_local80)

        LOTE_RECEBIDO.Id_Lote = mydreader.GetString(0)
        LOTE_RECEBIDO.PrecoUnitarioDeCompra = mydreader.GetDouble(1)
        LOTE_RECEBIDO.Data_Expiracao = mydreader.GetDateTime(2)
        LOTE_RECEBIDO.Existencia_Inicial = mydreader.GetInt32(3)
        LOTE_RECEBIDO.Existencia_Actual = mydreader.GetInt32(4)

        LOTES.Add(LOTE_RECEBIDO)

        Conexao_local.Close()

        Return LOTE_RECEBIDO
    End Function

    ''' <summary>
    ''' Stock and expiry are read with this instance's connection string, but the product update
    ''' uses St50. Callers must pass the same database string, or the two halves act on different
    ''' databases. The result is whatever the product update reports.
    ''' </summary>
    Function ACTUALIZAR_ESTATISTICA23(St50 As String, CodigoProduto50 As String) As Boolean
        Dim oProduto As ProdutoLixoLixoLixo = New ProdutoLixoLixoLixo
        Dim Quantidade50 As Integer = Me.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(CodigoProduto50)
        Dim DataExpiracao201 As Date = Me.BUSCAR_DATA_EXPIRACAO_DO_LOTE_MAIS_ANTIGO(CodigoProduto50)
        Dim Sucesso80 As Boolean = ProdutoLixoLixoLixo.ACTUALIZAR_DATA_DE_EXPIRACAO_E_STOCK(St50, CodigoProduto50, DataExpiracao201, Quantidade50)

        If (Sucesso80 = True) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Gives the earliest DataExpiracao among lots with Existencia &gt; 0. The existence check runs
    ''' first, so the ordered query is issued only when a row is expected.
    ''' </summary>
    Function BUSCAR_DATA_EXPIRACAO_DO_LOTE_MAIS_ANTIGO(Codigo_Produto50 As String) As Date
        Dim Existe_Lote_nao_vazio As Boolean = Me.EXISTE_LOTE_NAO_VAZIO(Codigo_Produto50)
        If Existe_Lote_nao_vazio = True Then
            Dim Conexao_local As OleDbConnection = New OleDbConnection()
            Dim cmd As OleDbCommand = New OleDbCommand
            Conexao_local.ConnectionString = String_de_conexao_local80
            Conexao_local.Open()
            Dim mydreader As OleDbDataReader

            Dim campos1 As String
            campos1 = "DataExpiracao"

            Dim where_campos As String
            where_campos = " ORDER BY DataExpiracao ASC"
            Dim where_clause1 As String
            where_clause1 = "CodigoProduto = ? AND Existencia > 0"

            Dim SQL1 As String
            SQL1 = "SELECT " + campos1 + " FROM tb03LoteProdutos WHERE " + where_clause1 + where_campos + ""


            cmd.CommandText = SQL1
            cmd.CommandType = CommandType.Text
            cmd.Connection = Conexao_local
            cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

            mydreader = cmd.ExecuteReader()
            mydreader.Read()
            Dim DataExpiracao201 As Date = mydreader(0)
            Conexao_local.Close()
            Return DataExpiracao201
        Else
            ' With no stock at all, the fallback expiry is today plus 90 days and no query is
            ' made.
            Dim Data_expiracao_padrao As Date = Now.Date.AddDays(90)
            Return Data_expiracao_padrao
        End If
    End Function

    ''' <summary>
    ''' COUNT always returns one row, so reading column 0 works even with no matching lots and
    ''' simply yields 0.
    ''' </summary>
    Function EXISTE_LOTE_NAO_VAZIO(CodigoProduto50 As String) As Boolean

        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader


        Dim campos1 As String
        campos1 = "CodigoProduto"

        Dim Where_campos As String
        Where_campos = " WHERE CodigoProduto = ? AND Existencia > 0"
        Dim SQL1 As String
        SQL1 = "SELECT COUNT(" + campos1 + ") FROM tb03LoteProdutos" + Where_campos + ""
        cmd.CommandText = SQL1
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        mydreader = cmd.ExecuteReader()
        mydreader.Read()

        Dim Numero_DE_Lotes_Disponiveis As Integer = mydreader(0)

        Conexao_local.Close()

        If Numero_DE_Lotes_Disponiveis > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes every row with the given CodigoLote. It returns True when one or more rows were
    ''' removed and False when none matched. Product statistics are not refreshed here.
    ''' </summary>
    Function EXCLUIR_ESTE_LOTE(Codigo_Lote50 As String) As Boolean
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim SQL201 As String = "DELETE FROM tb03LoteProdutos WHERE CodigoLote = ?"

        cmd.CommandText = SQL201
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))

        mydreader = cmd.ExecuteReader()

        Dim recordsAffected As Integer = mydreader.RecordsAffected
        Conexao_local.Close()
        If Not recordsAffected < 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds up Existencia in the client over lots with positive stock only. Lots holding 4, 0 and 9
    ''' give 13, since the 0 row is filtered out; no lots give 0. GetInt32 requires the column to
    ''' come back as Int32.
    ''' </summary>
    Function BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(Codigo_Produto50 As String) As Integer
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim campos1 As String
        campos1 = "Existencia"
        Dim campos2 As String
        campos2 = "CodigoProduto = ? AND Existencia > 0"
        Dim SQL As String
        SQL = "SELECT " + campos1 + " FROM tb03LoteProdutos WHERE " + campos2 + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        mydreader = cmd.ExecuteReader()
        Dim Quantidade_total As Integer = 0
        While mydreader.Read()
            Quantidade_total = Quantidade_total + mydreader.GetInt32(0)
        End While
        Conexao_local.Close()
        Return Quantidade_total
    End Function
    ''' <summary>
    ''' Counts every lot of the product, including empty ones, so a product whose stock was fully
    ''' used still counts as having had an entry.
    ''' </summary>
    Function JA_HOUVE_ENTRADA_DESTE_PRODUTO(Codigo_Produto50 As String) As Boolean
        Dim Conexao_local As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDbCommand = New OleDbCommand
        Conexao_local.ConnectionString = String_de_conexao_local80
        Conexao_local.Open()
        Dim mydreader As OleDbDataReader

        Dim Where_campos As String
        Where_campos = "CodigoProduto = ?"

        Dim SQL As String
        SQL = "SELECT count(CodigoLote) FROM tb03LoteProdutos WHERE " + Where_campos + ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conexao_local
        cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        mydreader = cmd.ExecuteReader()
        mydreader.Read()
        Dim Numero_de_entradas_do_produto As Integer = mydreader(0)
        Conexao_local.Close()


        If Numero_de_entradas_do_produto > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the latest DataRegistoDiario, converted to text in the current culture, or the
    ''' literal "Sem entradas" when the product has no lot. Callers therefore get either date text
    ''' or that marker.
    ''' </summary>
    Function BUSCAR_DATA_DA_ULTIMA_ENTRADA(Codigo_Produto50 As String) As String
        Dim Lote_actual As LoteEstoque = New LoteEstoque(String_de_conexao_local80)
        Dim JA_TEM_ENTRADA As Boolean = Lote_actual.JA_HOUVE_ENTRADA_DESTE_PRODUTO(Codigo_Produto50)

        If JA_TEM_ENTRADA = True Then
            Dim Conexao_local As OleDbConnection = New OleDbConnection()
            Dim cmd As OleDbCommand = New OleDbCommand
            Conexao_local.ConnectionString = String_de_conexao_local80
            Conexao_local.Open()
            Dim mydreader As OleDbDataReader

            Dim Where_campos As String
            Where_campos = "CodigoProduto = ?"

            Dim SQL As String
            SQL = "SELECT MAX(DataRegistoDiario) FROM tb03LoteProdutos WHERE " + Where_campos + ""
            cmd.CommandText = SQL
            cmd.CommandType = CommandType.Text
            cmd.Connection = Conexao_local
            cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

            mydreader = cmd.ExecuteReader()
            mydreader.Read()
            Dim Data_de_entrada As String = mydreader.GetDateTime(0)

            Conexao_local.Close()

            Return Data_de_entrada

        Else
            Return "Sem entradas"
        End If
    End Function


    ''' <summary>
    ''' "max", "min" and "med" are matched without regard to case and mapped to MAX, MIN and AVG of
    ''' PrecoCompraUnitario + CustoAdicionalUnitario over non-empty lots. Only those three fixed
    ''' words enter the SQL text. Example: unit costs 100+10 and 120+0 give MAX 120, MIN 110 and MED
    ''' 115.
    ''' </summary>
    Function BUSCAR_PRECO_MAX_MIN_OU_MEDIO_DESTE_PRODUTO(Codigo_Produto50 As String, Unidade_Min_Max_ou_Med50 As String) As Double
        Dim Lote_X As LoteEstoque = New LoteEstoque(String_de_conexao_local80)
        Dim Quantidade_existente_em_estoque80 As Integer = Lote_X.BUSCAR_QUANTIDADE_EXISTENTE_NO_ESTOQUE_DESTE_PRODUTO_AGORA(Codigo_Produto50)

        ' Positive stock means at least one lot has Existencia > 0, so the aggregate below has a
        ' row to work on. Zero stock returns 0 without querying.
        If Quantidade_existente_em_estoque80 > 0 Then
            Dim Unidade_Min_Med_ou_Max As String = "Vazio"
            If UCase(Unidade_Min_Max_ou_Med50) = "MAX" Then
                Unidade_Min_Med_ou_Max = "Max"
            ElseIf UCase(Unidade_Min_Max_ou_Med50) = "MIN" Then
                Unidade_Min_Med_ou_Max = "Min"
            ElseIf UCase(Unidade_Min_Max_ou_Med50) = "MED" Then
                Unidade_Min_Med_ou_Max = "AVG"
            End If
            ' Any other selector leaves "Vazio" and returns 0.
            If Unidade_Min_Med_ou_Max <> "Vazio" Then
                Dim Conexao_local As OleDbConnection = New OleDbConnection()
                Dim cmd As OleDbCommand = New OleDbCommand
                Conexao_local.ConnectionString = String_de_conexao_local80
                Conexao_local.Open()
                Dim mydreader As OleDbDataReader

                Dim Campos1 As String
                Campos1 = Unidade_Min_Med_ou_Max + "(PrecoCompraUnitario + CustoAdicionalUnitario)"
                Dim where_campos As String
                where_campos = "CodigoProduto = ? AND Existencia > 0"

                Dim SQL As String
                SQL = "SELECT " + Campos1 + " FROM tb03LoteProdutos WHERE " + where_campos + ""
                cmd.CommandText = SQL
                cmd.CommandType = CommandType.Text
                cmd.Connection = Conexao_local
                cmd.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

                mydreader = cmd.ExecuteReader()
                mydreader.Read()
                Dim Custo_Unitario_do_Produto_xx As Double = mydreader.GetDouble(0)
                Conexao_local.Close()
                Return Custo_Unitario_do_Produto_xx
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

End Class
