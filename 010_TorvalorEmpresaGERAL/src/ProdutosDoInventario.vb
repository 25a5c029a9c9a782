' Keeps the per-product lines of a stock count in table tb03ProdutosDoInventario: it inserts a
' line for one product or for every product, reads lines back, counts them, and confirms or
' deletes them. ADICIONAR_UM_PRODUTO creates each line unconfirmed with the current stock as both
' previous and current quantity. ACTUALIZAR_STOCK later records the counted quantity, moves stock
' through Estoque or LoteEstoque, and marks the line confirmed. The class also serves as the
' record type that the read methods fill and return. The connection string given to the
' constructor is the only shared state; each method opens and closes its own OleDb connection and
' passes the string on to every helper object.
Imports System
Imports System.Data
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports Torvalor.JalviZa.Converter
Imports Torvalor.JalviZa.Buscas

''' <summary>
''' Instances built by BUSCAR_UM_PRODUTO_DO_INTEVETARIO_POR_CODIGO_PRODUTO_E_CODIGO_INVENTARIO carry
''' the connection string and the public properties below, so a returned record can also run the
''' data methods.
''' </summary>
Public Class ProdutosDoInventario
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Turns Nothing into an empty string so that each text parameter always receives a String; any
    ''' other value passes through unchanged.
    ''' </summary>
    Private Shared Function TextoOuVazio(Valor As String) As String
        Return If(Valor, "")
    End Function
    ''' <summary>
    ''' Builds one line from the product read by ProdutoParaInventario.BUSCAR_UM_PRODUTO and returns
    ''' its item code. If the inventory is "INV7" and the converter yields "0012", the returned code
    ''' is "INV7/0012".
    ''' </summary>
    Public Function ADICIONAR_UM_PRODUTO(IdInventario50 As String, Idproduto50 As String, Username50 As String) As String
        Dim Novo_Elemento_1 As New ProdutoParaInventario(String_de_conexao_local80)
        Dim Produto As New ProdutoParaInventario(String_de_conexao_local80)
        Novo_Elemento_1 = Produto.BUSCAR_UM_PRODUTO(Idproduto50)
        ' One new number fills both the Numeracao column and the suffix of the item code, so the
        ' two always match for a line.
        Dim Numeracao As Integer = Torvalor.JalviZa.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03ProdutosDoInventario", "Numeracao")
        Dim IdItemProduto As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Numeracao, 4)
        Dim CodigoCompletoItemProduto As String = IdInventario50 & "/" & IdItemProduto
        Dim Conn As New Data.OleDb.OleDbConnection
        Dim Cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        ' A new line starts uncounted, with QuantidadeAlterada 0, EstoqueActual equal to the
        ' current stock and Confirmado False; ACTUALIZAR_STOCK overwrites these values.
        Dim QuantidadeDaContada As Integer = 0
        Dim Confirmacao As Boolean = False
        Dim DataHorAactual As Date = Now
        Dim Cabecalho As String = "Numeracao, CodigoInventario, CodigoProduto, CodigoItemInventario, NomeProduto, EstoqueAnterior,"
        Dim cabecalho2 As String = "QuantidadeAlterada, EstoqueActual, Confirmado, DataHoraConfirmacao,"
        Dim cabecalho3 As String = "UsernameConfirmacao, PrecoDeCompra, DataExpiracao"
        Dim Cabecalho_completo As String = Cabecalho & cabecalho2 & cabecalho3
        ' Numeric values and the Boolean are written into the SQL as literals, while text goes
        ' through ? marks. OleDb binds ? marks by position, so the eight AddWithValue calls below
        ' must stay in column order.
        Dim Variaveis As String = CStr(Numeracao) & ", ?, ?, ?, ?, " & CStr(Novo_Elemento_1.Estoque) & ","
        Dim Variaveis2 As String = CStr(QuantidadeDaContada) & ", " & CStr(Novo_Elemento_1.Estoque) & ", " & CStr(Confirmacao) & ", ?,"
        Dim Variaveis3 As String = "?, ?, ?"
        Dim Todas_Variaveis As String = Variaveis & Variaveis2 & Variaveis3
        Dim SQL As String = "INSERT INTO tb03ProdutosDoInventario (" & Cabecalho_completo & ") VALUES (" & Todas_Variaveis & ")"
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdInventario50))
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(Idproduto50))
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(CodigoCompletoItemProduto))
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(Novo_Elemento_1.Designacao))
        ' DataHoraConfirmacao receives the insertion time as culture-formatted text, and
        ' ACTUALIZAR_STOCK never changes it. The purchase price is also passed as text.
        Cmd.Parameters.AddWithValue("?", CStr(DataHorAactual))
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(Username50))
        Cmd.Parameters.AddWithValue("?", CStr(Novo_Elemento_1.PrecoCompra))
        ' A product with no expiry date gets none here either.
        Cmd.Parameters.AddWithValue("?", If(Novo_Elemento_1.DataExpiracao Is Nothing, CObj(DBNull.Value), Novo_Elemento_1.DataExpiracao))
        ' The INSERT runs through ExecuteReader. The item code is returned once the connection
        ' closes, and the reader is not read.
        Dr = Cmd.ExecuteReader()
        Conn.Close()
        Return CodigoCompletoItemProduto
    End Function
    ''' <summary>
    ''' Adds one line per code from LISTA_DE_CODIGOS_DE_TODOS_PRODUTOS. Each returned code contains
    ''' at least "/", so the count equals the number of lines inserted; for example, three codes
    ''' give 3. An exception stops the loop, and lines already inserted remain.
    ''' </summary>
    Public Function ADICIONAR_TODOS_PRODUTOS(IdInventario50 As String, Username50 As String) As Integer
        Dim Dataactual As Date = Now.Date
        Dim ProdutoParaInventario As New ProdutoParaInventario(String_de_conexao_local80)
        Dim i As Integer = 0
        Dim IdItemProduto As Integer = 0
        Dim CodigoCompletoItemProduto As Integer = 0
        Dim ListaDeCodigosDeProdutos As New List(Of String)
        ListaDeCodigosDeProdutos = ProdutoParaInventario.LISTA_DE_CODIGOS_DE_TODOS_PRODUTOS()
        Dim Nova_Operacao As Integer = 0
        For Each CodigoProduto50 As String In ListaDeCodigosDeProdutos
            Dim Resulta As String = Me.ADICIONAR_UM_PRODUTO(IdInventario50, CodigoProduto50, Username50)
            If Resulta.Length > 0 Then
                Nova_Operacao = Nova_Operacao + 1
            End If
        Next
        Return Nova_Operacao
    End Function
    ''' <summary>
    ''' Reads the first line matching both codes and copies its twelve columns, by position, into a
    ''' new instance. The Dr.Item indexes must follow the SELECT list order. If no line matches,
    ''' Read returns False and the first Item access throws; Finally still closes the connection.
    ''' </summary>
    Public Function BUSCAR_UM_PRODUTO_DO_INTEVETARIO_POR_CODIGO_PRODUTO_E_CODIGO_INVENTARIO(IdInentario50 As String, IdProduto80 As String) As ProdutosDoInventario

        Dim Conn As New Data.OleDb.OleDbConnection
        Dim Cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader


        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()

        Dim Cabecalho As String = "M.CodigoInventario, M.CodigoProduto, M.CodigoItemInventario, M.NomeProduto, M.EstoqueAnterior, M.QuantidadeAlterada,"
        Dim cabecalho2 As String = "M.EstoqueActual, M.Confirmado, M.DataHoraConfirmacao, M.UsernameConfirmacao,"
        ' These two columns have no M. prefix. They still resolve because the query reads a single
        ' table.
        Dim cabecalho3 As String = "PrecoDeCompra, DataExpiracao"
        Dim Cabecalho_completo As String = Cabecalho & cabecalho2 & cabecalho3
        Dim condicao As String = "M.CodigoInventario = ? and M.CodigoProduto = ?"
        Dim Tabelas As String = "tb03ProdutosDoInventario as M"
        Dim SQL As String = "SELECT " & Cabecalho_completo & " FROM " & Tabelas & " where " & condicao & ""
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdInentario50))
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdProduto80))
        Try
        Dr = Cmd.ExecuteReader()
        Dr.Read()
        Dim ProdutoDoInventario As New ProdutosDoInventario(String_de_conexao_local80)
        ProdutoDoInventario.CodigoInventario = CStr(Dr.Item(0))
        ProdutoDoInventario.CodigoProduto = CStr(Dr.Item(1))
        ProdutoDoInventario.CodigoItemDoInventario = CStr(Dr.Item(2))
        ProdutoDoInventario.NomeProduto = CStr(Dr.Item(3))
        ' Stock and quantity columns are kept as text through CStr. Only the price, the flag and
        ' the expiry date keep typed values.
        ProdutoDoInventario.EstoqueAnterior = CStr(Dr.Item(4))
        ProdutoDoInventario.QuantidadeDescontada = CStr(Dr.Item(5))
        ProdutoDoInventario.EstoqueActual = CStr(Dr.Item(6))
        ProdutoDoInventario.FoiConfirmado = CBool(Dr.Item(7))
        ProdutoDoInventario.DataHoraConfirmacao = CStr(Dr.Item(8))
        ProdutoDoInventario.UsernameConfimacao = CStr(Dr.Item(9))
        ProdutoDoInventario.PrecoDeCompra = CDbl(Dr.Item(10))
        ' The expiry date is stored as text by ADICIONAR_UM_PRODUTO and converted back to a Date
        ' here; none stays Nothing.
        ProdutoDoInventario.Dataexpiracao = If(IsDBNull(Dr.Item(11)), Nothing, CDate(Dr.Item(11)))
        Return ProdutoDoInventario
        Finally
            Conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads the product codes of the inventory, then fetches each full line through BUSCAR. That
    ''' call opens a second connection while this reader is still open. If a product appears twice
    ''' in one inventory, both entries in the list come from its first matching line.
    ''' </summary>
    Public Function LISTAR_PRODUTOS_DESTE_INVENTARIO(IdInventario50 As String) As List(Of ProdutosDoInventario)
        Dim Conn As New Data.OleDb.OleDbConnection
        Dim cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader

        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim cabecalho As String = "CodigoProduto"
        Dim condicao As String = "CodigoInventario = ?"
        ' Every selected line has the same CodigoInventario, so this ordering does not set the
        ' order of the lines among themselves.
        Dim ordem As String = " ORDER BY CodigoInventario Asc"
        Dim SQL As String = "SELECT " & cabecalho & " FROM tb03ProdutosDoInventario where " & condicao & ordem & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Conn
        cmd.Parameters.AddWithValue("?", TextoOuVazio(IdInventario50))
        Dr = cmd.ExecuteReader
        Dim lista As New List(Of ProdutosDoInventario)
        Dim contador As Integer = 1
        While Dr.Read
            Dim CodigoProduto As String = Dr.GetString(0)
            Dim ProdutosDoInventario As New ProdutosDoInventario(String_de_conexao_local80)
            ProdutosDoInventario = BUSCAR_UM_PRODUTO_DO_INTEVETARIO_POR_CODIGO_PRODUTO_E_CODIGO_INVENTARIO(IdInventario50, CodigoProduto)
            lista.Add(ProdutosDoInventario)
        End While
        Conn.Close()
        Return lista
    End Function
    ''' <summary>
    ''' Old minus counted decides the branch. For example, old 10 and counted 7 gives 3, which
    ''' removes 3 from stock. Old 5 and counted 8 gives -3, which opens a batch of 3 priced at
    ''' PrecoCompra50 each. Equal counts give 0 and take the removal path with quantity 0.
    ''' </summary>
    Public Function ACTUALIZAR_STOCK(St50 As String, IdInventario50 As String, IdProduto50 As String, IdItem50 As String, PrecoCompra50 As Double, DataExpiracao50 As Date, QuantidadeAntiga50 As Integer, QuantidadeNova50 As Integer, Username50 As String) As Boolean
        Dim Nova_Quantidade As Integer = QuantidadeAntiga50 - QuantidadeNova50
        If Nova_Quantidade >= 0 Then
            Dim ProdutoEstoque As New Estoque(Me.String_de_conexao_local80)
            Dim List_de_Produtos As New LinkedList(Of ItemDetalhe)
            Dim OBS2 As String
            Dim ItemDetalhe As New ItemDetalhe(String_de_conexao_local80)
            Dim QuantidadeRetirado As Double = Nova_Quantidade
            OBS2 = "Atravez do invetário nº " & IdInventario50
            ' The return value of REDUZIR_PRODUTOS_NO_STOCK is not used, so the line below is
            ' confirmed whatever the removal does.
            ProdutoEstoque.REDUZIR_PRODUTOS_NO_STOCK(St50, "P", "FT", IdProduto50, CInt(QuantidadeRetirado), Username50, OBS2, False, True)
        Else

            Dim Quantidade_na_ficha As Double = -1 * Nova_Quantidade
            Dim OBS As String = "Atravez do invetário nº" & IdInventario50
            Dim nova_operacoa As New CustosAdicionaisDoLote(String_de_conexao_local80)
            ' The identifier returned by INICIALIZAR_ESTOQUE is passed as the second argument of
            ' ACTUALIZAR_DADOS_DO_LOTE11, tying the new batch to it.
            Dim Novo_Iddivida As String = nova_operacoa.INICIALIZAR_ESTOQUE(IdProduto50, Username50, Username50)
            Dim Iddividall As String = "0"
            Dim Data_operacao As Date = Date.Now
            ' The batch cost is the unit price times the surplus; for example, 2.5 × 3 gives 7.5.
            ' The other amounts and the tax are passed as 0.
            Dim Novo_CustoDelote As Double = PrecoCompra50 * Quantidade_na_ficha
            Dim ValorPorPagar2 As Double = 0
            Dim IVA2 As Double = 0
            Dim IdInventario11 As String = IdInventario50
            Dim IdTrabalhador11 As Object = 0
            Dim ValorAPagar2 As Double = 0
            Dim Fatura As New LoteEstoque(String_de_conexao_local80)
            Dim Resulta As String = CStr(Fatura.ACTUALIZAR_DADOS_DO_LOTE11(IdProduto50, Novo_Iddivida, CStr(PrecoCompra50), DataExpiracao50, CInt(Quantidade_na_ficha), OBS, Iddividall, Novo_CustoDelote, ValorPorPagar2, IVA2, IdInventario11, IdTrabalhador11, ValorAPagar2))
            ' The batch result is converted to text and then back with CBool, so it must read as a
            ' Boolean value such as "True" or "False".
            If CBool(Resulta) = True Then

            Else

                ' A failed batch save shows this message and returns False, so the item below
                ' is not marked confirmed.
                MessageBox.Show("Os dados não foram gravados!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False


            End If
        End If

        Dim Conn As New Data.OleDb.OleDbConnection
        Dim Cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        ' QuantidadeAlterada keeps the signed difference, such as 3 or -3, and EstoqueActual keeps
        ' the counted quantity. The line is found by its item code, not by inventory and product.
        Dim Cabecalho As String = "QuantidadeAlterada = " & CStr(Nova_Quantidade) & ","
        Dim cabecalho2 As String = "EstoqueActual = " & CStr(QuantidadeNova50) & ", Confirmado = True"
        Dim CabecalhoCompleto As String = Cabecalho & cabecalho2
        Dim condicao As String = " WHERE CodigoItemInventario = ?"
        Dim SQL As String = "UPDATE tb03ProdutosDoInventario SET " & CabecalhoCompleto & condicao & ""
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdItem50))
        Dr = Cmd.ExecuteReader()
        Dim Registos_afectados As Integer = Dr.RecordsAffected
        Conn.Close()

        ' True is returned whether one line or none was updated; only the failed batch branch
        ' above returns False.
        If Registos_afectados = 1 Then
            Return True
        Else
            Return True

        End If


    End Function
    ''' <summary>
    ''' Counts every line of the inventory, confirmed or not. COUNT skips lines with a null
    ''' CodigoProduto, but ADICIONAR_UM_PRODUTO always stores text in that column.
    ''' </summary>
    Public Function QUANTOS_PRODUTOS_TEM_O_INVENTARIO(IdInventario50 As String) As Integer
        Dim Conn As New Data.OleDb.OleDbConnection
        Dim Cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim condicao As String = " WHERE CodigoInventario = ?"
        Dim SQL As String = "SELECT COUNT(CodigoProduto) FROM tb03ProdutosDoInventario" & condicao & ""
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdInventario50))
        Dr = Cmd.ExecuteReader()
        Dr.Read()
        Dim Quantos As Integer = CInt(Dr.Item(0))
        Conn.Close()
        Return Quantos
    End Function
    ''' <summary>
    ''' Counts only lines that ACTUALIZAR_STOCK has confirmed. For example, 40 lines in total and 25
    ''' confirmed leave 15 lines uncounted.
    ''' </summary>
    Public Function QUANTOS_PRODUTOS_FORAM_INVENTARIADOS(IdInventario50 As String) As Integer
        Dim Conn As New Data.OleDb.OleDbConnection
        Dim Cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim condicao As String = " WHERE CodigoInventario = ? AND Confirmado = True"
        Dim SQL As String = "SELECT COUNT(CodigoProduto) FROM tb03ProdutosDoInventario" & condicao & ""
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdInventario50))
        Dr = Cmd.ExecuteReader()
        Dr.Read()
        Dim Quantos As Integer = CInt(Dr.Item(0))
        Conn.Close()
        Return Quantos
    End Function
    ''' <summary>
    ''' Deletes the line with the given item code, such as "INV7/0012". True is returned whether one
    ''' line or none was removed.
    ''' </summary>
    Public Function EXECLUIR_ITENS(IdpProdutoDoInventario50 As String) As Boolean
        Dim Conn As New Data.OleDb.OleDbConnection
        Dim Cmd As New Data.OleDb.OleDbCommand
        Dim Dr As System.Data.OleDb.OleDbDataReader
        Conn.ConnectionString = Me.String_de_conexao_local80
        Conn.Open()
        Dim condicao As String = " WHERE CodigoItemInventario = ?"
        Dim SQL As String = "DELETE FROM tb03ProdutosDoInventario" & condicao & ""
        Cmd.CommandText = SQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", TextoOuVazio(IdpProdutoDoInventario50))
        Dr = Cmd.ExecuteReader()
        Dim Registos_afectados As Integer = Dr.RecordsAffected
        Conn.Close()

        If Registos_afectados = 1 Then
            Return True
        Else
            Return True

        End If
    End Function
    ''' <summary>
    ''' These properties are filled by
    ''' BUSCAR_UM_PRODUTO_DO_INTEVETARIO_POR_CODIGO_PRODUTO_E_CODIGO_INVENTARIO.
    ''' QuantidadeDescontada holds the QuantidadeAlterada column.
    ''' </summary>
    Public Property CodigoInventario As String
    Public Property CodigoProduto As String
    Public Property CodigoItemDoInventario As String
    Public Property NomeProduto As String
    Public Property EstoqueAnterior As String
    Public Property QuantidadeDescontada As String
    Public Property EstoqueActual As String
    ''' <summary>
    ''' A Date cannot hold Nothing, so a line without an expiry date holds the default Date value
    ''' here.
    ''' </summary>
    Public Property Dataexpiracao As Date
    Public Property PrecoDeCompra As Double
    Public Property DataHoraConfirmacao As String
    Public Property UsernameConfimacao As String
    Public Property FoiConfirmado As Boolean


End Class
