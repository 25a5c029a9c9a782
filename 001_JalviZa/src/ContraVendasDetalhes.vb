' Records and queries the item lines of a credit note (contra-sale) in the table
' tb03DetalheContraVendaMercadorias over OleDb. ADICIONAR_TODOS_ITENS1 drives the main path: it
' lists the items of an origin sale and uses ESTE_ITEM_AINDA_NAO_EXISTE_EM_ALGUMA_NOTA to skip
' items already credited from that sale. It writes each new line with ADICIONAR, then marks the
' origin item as exported and returns it to stock. The other shared functions read lines back as
' objects of this class with derived totals, as a single item code, as existence checks or as a
' discounted sum. Each method opens and closes its own connection, so no state is shared between
' calls.
Imports System.Data.OleDb

''' <summary>
''' Instances are plain data rows filled by LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA; all database work is
''' done in shared methods.
''' </summary>
Public Class ContraVendasDetalhes

    Public Property CodigoItem As String
    Public Property CodigoVenda As String 'Retorna o Código da Venda
    Public Property NomeDoProduto As String
    Public Property CodigoProduto As String 'Código Identificador do Produto
    ''' <summary>
    ''' PT_sem_IMPOSTO, PT_com_IMposto, PU_Comm_Imposto and Iva_Total are not read from the table
    ''' but computed in LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA from price, tax and quantity.
    ''' </summary>
    Public Property PT_sem_IMPOSTO As Double
    Public Property PT_com_IMposto As Double
    Public Property PU_Sem_Imposto As Double
    Public Property PU_Comm_Imposto As Double
    Public Property CMV As Double
    Public Property IVA_Unitario As Double
    Public Property DescontoUnitario As Double
    Public Property Iva_Total As Double
    Public Property Quantidade As Int32
    Public Property NomeUnidade As String
    Public Property Dta_Venda As Date

    ''' <summary>
    ''' Inserts one credit-note line. Desconto_Unitario50 arrives as text and is written to both
    ''' ValorDesconto and DescontoComercial. A string argument passed as Nothing is stored as an
    ''' empty string through If(x, "").
    ''' </summary>
    Public Shared Sub ADICIONAR(ByVal CodigoContraVenda50 As String, ByVal CodigoItem50 As String, ByVal CodigoProduto50 As String, ByVal Nome_do_produto50 As String, ByVal PU50 As Double, ByVal Quantidade50 As Integer, ByVal CmV50 As Double, ByVal Iva_Unitario50 As Double, ByVal tAXA_iMPOSTO50 As Double, ByVal Data50 As Date, ByVal Desconto_Unitario50 As String, ByVal Nome_da_Unidade50 As String, ByVal Motivo_da_Isencao50 As String, ByVal Codigo_motivo50 As String, ByVal Tempo_de_garantia50 As String, ByVal CodigoDoImposto50 As String, ByVal NomeDoImposto50 As String, ByVal Codigo_categoria_Imposto50 As String, ByVal CodigoVendaOrigem50 As String, ByVal TaxaDoDesconto50 As Double)
        ' Numeracao is fetched before the connection opens, from a separate lookup on the same
        ' table and column.
        Dim NextNumber As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(Navegacao.BUSCAR_STRING_DE_CONEXAO(), "tb03DetalheContraVendaMercadorias", "Numeracao")

        Dim CodigoItem As String = CodigoItem50

        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        ' The column list and the placeholder list are built in pieces and must stay aligned:
        ' 4+6+5+7 = 22 columns against 4+4+3+3+3+3+2 = 22 question marks.
        Dim ColunaDaTabela1 As String = "Numeracao, CodigoItemContraVenda, CodigoContraVenda, CodigoProduto,"
        Dim ColunaDaTabela2 As String = "PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo,TaxaDoImpostoDeConsumo, DataRegistoDiario, "
        Dim ColunaDaTabela3 As String = "DesignacaoDoProduto,ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, "
        Dim ColunaDaTabela4 As String = "DescontoComercial, TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, CodigoVendaOrigem, TaxaDoDesconto"
        Dim ColunaTabela As String = ColunaDaTabela1 & ColunaDaTabela2 & ColunaDaTabela3 & ColunaDaTabela4


        Dim ValorAInserirNaTabela1 As String = "?, ?, ?, ?,"
        Dim ValorAInserirNaTabela2 As String = "?, ?, ?, ?,"
        Dim ValorAInserirNaTabela3 As String = "?, ?, ?,"
        Dim ValorAInserirNaTabela4 As String = "?, ?, ?,"
        Dim ValorAInserirNaTabela5 As String = "?, ?, ?,"
        Dim ValorAInserirNaTabela6 As String = "?, ?, ?,"
        Dim ValorAInserirNaTabela7 As String = "?, ?"
        Dim ValoresAInserirNaTabela As String = ValorAInserirNaTabela1 & ValorAInserirNaTabela2 & ValorAInserirNaTabela3 & ValorAInserirNaTabela4 & ValorAInserirNaTabela5 & ValorAInserirNaTabela6 & ValorAInserirNaTabela7

        Dim Sql As String = "INSERT INTO tb03DetalheContraVendaMercadorias (" & ColunaTabela & ") " &
                                  "VALUES (" & ValoresAInserirNaTabela & ")"
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        ' OleDb binds ? placeholders by position, not by the @ names. These 22 parameters must
        ' therefore be added in exactly the column order above; inserting or moving one shifts
        ' every later value into the wrong column.
        Cmd.Parameters.AddWithValue("@Numeracao", NextNumber)
        Cmd.Parameters.AddWithValue("@CodigoItemContraVenda", If(CodigoItem, ""))
        Cmd.Parameters.AddWithValue("@CodigoContraVenda", If(CodigoContraVenda50, ""))
        Cmd.Parameters.AddWithValue("@CodigoProduto", If(CodigoProduto50, ""))
        Cmd.Parameters.AddWithValue("@PrecoUnitario", PU50)
        Cmd.Parameters.AddWithValue("@Quantidade", Quantidade50)
        Cmd.Parameters.AddWithValue("@CMV", CmV50)
        Cmd.Parameters.AddWithValue("@ImpostoDeConsumo", Iva_Unitario50)
        Cmd.Parameters.AddWithValue("@TaxaDoImpostoDeConsumo", tAXA_iMPOSTO50)
        ' The date is typed explicitly as OleDbType.Date instead of having its type inferred by
        ' AddWithValue.
        Cmd.Parameters.Add("@DataRegistoDiario", OleDbType.Date).Value = Data50
        Cmd.Parameters.AddWithValue("@DesignacaoDoProduto", If(Nome_do_produto50, ""))
        Cmd.Parameters.AddWithValue("@ValorDesconto", If(Desconto_Unitario50, ""))
        Cmd.Parameters.AddWithValue("@NomeUnidadeProduto", If(Nome_da_Unidade50, ""))
        Cmd.Parameters.AddWithValue("@MotivoDaIsensao", If(Motivo_da_Isencao50, ""))
        Cmd.Parameters.AddWithValue("@CodigoMotivo", If(Codigo_motivo50, ""))
        Cmd.Parameters.AddWithValue("@DescontoComercial", If(Desconto_Unitario50, ""))
        Cmd.Parameters.AddWithValue("@TempoDeGarantia", If(Tempo_de_garantia50, ""))
        Cmd.Parameters.AddWithValue("@CodigoDoImposto", If(CodigoDoImposto50, ""))
        Cmd.Parameters.AddWithValue("@NomeDoImposto", If(NomeDoImposto50, ""))
        Cmd.Parameters.AddWithValue("@CodigoCategoriaImposto", If(Codigo_categoria_Imposto50, ""))
        Cmd.Parameters.AddWithValue("@CodigoVendaOrigem", If(CodigoVendaOrigem50, ""))
        Cmd.Parameters.AddWithValue("@TaxaDoDesconto", TaxaDoDesconto50)
        ' The insert runs through ExecuteReader, and the connection is closed straight after it.
        Dr = Cmd.ExecuteReader
        Cn.Close()

    End Sub

    ''' <summary>
    ''' Copies the lines of the origin sale IdVendaOrigem50 into credit note CodigoContaVenda50,
    ''' each origin item at most once across all notes. CodigoActividade_VENDA_ou_PS50 is passed to
    ''' the VendasDetalhesCompartilhada constructor together with the connection string.
    ''' </summary>
    Public Shared Function ADICIONAR_TODOS_ITENS1(ByVal CodigoActividade_VENDA_ou_PS50 As String, ByVal CodigoContaVenda50 As String, ByVal IdVendaOrigem50 As String, ByVal Username50 As String) As Boolean

        Dim Obj As New VendasDetalhesCompartilhada(BUSCAR_STRING_DE_CONEXAO(), CodigoActividade_VENDA_ou_PS50)
        ' Every line written in one run gets today's date with the time part dropped, not the
        ' origin sale date.
        Dim DataVendaAtual As Date = Now.Date
        Dim ListaDeItensOriginal As New List(Of VendasDetalhes)
        ListaDeItensOriginal = Obj.LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_PARA_NOTA(IdVendaOrigem50)

        ' IdItemCorrente rises once per listed item, added or skipped, so the final comparison
        ' counts visited items, not inserted ones. For example, a list of 5 items with 2 skipped
        ' still compares 5 = 5.
        Dim IdItemCorrente As Integer = 0

        For Each ItemDeOrigem As VendasDetalhes In ListaDeItensOriginal
            IdItemCorrente += 1
            ' The check matches on CodigoVendaOrigem and CodigoItemContraVenda, the same two
            ' values ADICIONAR writes here (IdVendaOrigem50 and the origin CodigoItem). An item
            ' credited earlier from this sale under any note is therefore detected.
            Dim ProdutoAindaNaoExisteNestaNota As Boolean = ESTE_ITEM_AINDA_NAO_EXISTE_EM_ALGUMA_NOTA(IdVendaOrigem50, ItemDeOrigem.CodigoItem)
            If ProdutoAindaNaoExisteNestaNota = True Then
                'Podemos adicionar o item
                ADICIONAR(CodigoContaVenda50, ItemDeOrigem.CodigoItem, ItemDeOrigem.CodigoProduto, ItemDeOrigem.NomeDoProduto, ItemDeOrigem.PU_Sem_Imposto, ItemDeOrigem.Quantidade, ItemDeOrigem.CMV, ItemDeOrigem.IVA_Unitario, ItemDeOrigem.TaxaDoIva, DataVendaAtual, CStr(ItemDeOrigem.DescontoUnitario), ItemDeOrigem.NomeUnidade, ItemDeOrigem.MotivoIse, ItemDeOrigem.CodigoMotivo, CStr(ItemDeOrigem.TempoGarantia), ItemDeOrigem.CodigoImposto, ItemDeOrigem.NomeImposto, ItemDeOrigem.CodigoCatImposto, IdVendaOrigem50, ItemDeOrigem.TaxaDesconto)

                ' Runs only after the line was inserted. The origin item is marked through
                ' ASSINALAR_COMO_JA_EXPORTADO, then returned to stock through ItemDetalhe, one
                ' item at a time.
                Obj.ASSINALAR_COMO_JA_EXPORTADO(ItemDeOrigem.CodigoItem)

                ' This text, passed to the stock return, records the credit note number, the user
                ' name and the current date and time.
                Dim NotaEmIssao As String = "EMissão da Nota de Crédito [nº " & CodigoContaVenda50 & "], pelo utilizador [" & UsernameLogado & "], aos " & Now & "."
                Dim Esto As New Torvalor.EmpresaGERAL.ItemDetalhe(BUSCAR_STRING_DE_CONEXAO)
                Esto.DEVOLVER_UM_ITEM_NO_ESTOQUE(ItemDeOrigem.CodigoProduto, ItemDeOrigem.CodigoItem, Username50, Username50, True, NotaEmIssao)
            Else
                'Não adicionamos o item
                Dim Messgn As String = "Um produto já usado na nota de crétido foi detectado!" & "Não será inderido!"
                ' A skipped item only raises one warning box, and the loop continues with the next
                ' item.
                MessageBox.Show(Messgn, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Next

        '______VERIFICAR SE A COLUNA CORRENTE PARA CADA ITEM É IGUAL AO NÚMERO DE ITEMS EXISTENTES NA VENDA PA CADA ITEM PURO
        Dim ResultadofOperacao As Boolean = (ListaDeItensOriginal.Count = IdItemCorrente)

        '_____DEVOLVER RESULTADO
        Return ResultadofOperacao
    End Function

    ''' <summary>
    ''' Reads the lines of one credit note joined with tb03Produtos on CodigoProduto, so a line
    ''' whose product has no row in tb03Produtos is not returned. The product name comes from
    ''' P.Designacao, not from the stored DesignacaoDoProduto.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(ByVal CodigoVenda50 As String) As List(Of ContraVendasDetalhes)

        'EXECUÇÃO NORMAL
        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        Dim ValoresDevolvidos As String = "DV.CodigoItemContraVenda, DV.CodigoProduto, DV.CodigoContraVenda, DV.PrecoUnitario, DV.Quantidade, DV.CMV,"
        Dim ValoresDevolvidos2 As String = "DV.ImpostoDeConsumo, DV.DescontoComercial, DV.NomeUnidadeProduto, P.Designacao"
        Dim TodosValoresADevolver As String = ValoresDevolvidos & ValoresDevolvidos2
        Dim AddCodigoProduto As String = " WHERE DV.CodigoProduto = P.CodigoProduto"
        Dim AddCodigoVenda As String = " and DV.CodigoContraVenda = ?"
        Dim TodosParametros As String = AddCodigoProduto & AddCodigoVenda

        Dim OrderBY As String = ""

        ' OrderBY is empty, so rows come back in whatever order the database chooses.
        Dim Sql As String = "SELECT " & TodosValoresADevolver & " FROM tb03DetalheContraVendaMercadorias" & " as DV" & ", tb03Produtos as P" & TodosParametros & OrderBY
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoContraVenda", If(CodigoVenda50, ""))
        Dr = Cmd.ExecuteReader

        Dim ListaDeProdutosDaVenda As New List(Of ContraVendasDetalhes)
        Dim IdProdutoAtual As Integer = 0

        Do While Dr.Read
            Dim Objecto50 As New ContraVendasDetalhes
            ' Ordinals 0 to 9 follow the SELECT list. The typed getters expect non-null text,
            ' Double and Int32 columns; a null or a different type raises an exception.
            Objecto50.CodigoItem = Dr.GetString(0)
            Objecto50.CodigoProduto = Dr.GetString(1)
            Objecto50.CodigoVenda = Dr.GetString(2)

            Objecto50.PU_Sem_Imposto = Dr.GetDouble(3)
            Objecto50.Quantidade = Dr.GetInt32(4)
            Objecto50.CMV = Dr.GetDouble(5)
            Objecto50.IVA_Unitario = Dr.GetDouble(6)

            Objecto50.DescontoUnitario = Dr.GetDouble(7)
            Objecto50.NomeUnidade = Dr.GetString(8)
            Objecto50.NomeDoProduto = Dr.GetString(9)
            ' Worked example: with PU_Sem_Imposto 100, IVA_Unitario 14 and Quantidade 3,
            ' PU_Comm_Imposto is 114, Iva_Total 42, PT_sem_IMPOSTO 300 and PT_com_IMposto 342.
            ' DescontoUnitario is read but not subtracted in these totals.
            Objecto50.PU_Comm_Imposto = (Objecto50.PU_Sem_Imposto + Objecto50.IVA_Unitario)
            Objecto50.Iva_Total = (Objecto50.IVA_Unitario * Objecto50.Quantidade)
            Objecto50.PT_sem_IMPOSTO = (Objecto50.PU_Sem_Imposto * Objecto50.Quantidade)
            Objecto50.PT_com_IMposto = (Objecto50.PU_Comm_Imposto * Objecto50.Quantidade)

            ListaDeProdutosDaVenda.Add(Objecto50)
            IdProdutoAtual += 1
        Loop
        Cn.Close()


        Return ListaDeProdutosDaVenda

    End Function

    ''' <summary>
    ''' Returns the CodigoItemContraVenda of the first row read for that note and product. If
    ''' several rows match, the query fixes no order among them.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA(ByVal CodigoVenda50 As String, ByVal Codigo_Produto50 As String) As String

        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        Dim Sql As String = "SELECT CodigoItemContraVenda FROM tb03DetalheContraVendaMercadorias WHERE CodigoContraVenda = ? and CodigoProduto = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoContraVenda", If(CodigoVenda50, ""))
        Cmd.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dr = Cmd.ExecuteReader

        ' The result of Read is not checked, so with no matching row GetString raises an exception
        ' instead of returning a value.
        Dr.Read()
        Dim Resultado As String = Dr.GetString(0)
        Cn.Close()

        Return Resultado

    End Function

    ''' <summary>
    ''' Counts lines from any credit note that carry this origin sale and item code. True means zero
    ''' matches, so the item may still be credited.
    ''' </summary>
    Public Shared Function ESTE_ITEM_AINDA_NAO_EXISTE_EM_ALGUMA_NOTA(ByVal IdVendaOrigem50 As String, ByVal IdItem50 As String) As Boolean

        'EXECUÇÃO NORMAL
        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        Dim AddCodigoNotaAtiva As String = " WHERE CodigoVendaOrigem = ? and CodigoItemContraVenda = ?"
        Dim AddCodigoNotaAtivas As String = AddCodigoNotaAtiva
        Dim OrderBY As String = ""

        Dim Sql As String = "SELECT " & "Count(CodigoProduto)" & " FROM tb03DetalheContraVendaMercadorias" & AddCodigoNotaAtivas & OrderBY
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoVendaOrigem", If(IdVendaOrigem50, ""))
        Cmd.Parameters.AddWithValue("@CodigoItemContraVenda", If(IdItem50, ""))
        Dr = Cmd.ExecuteReader

        Dr.Read()
        ' The count is read as Int32 into a Double; since a count cannot be negative, <= 0 below
        ' acts as = 0.
        Dim Resultado As Double = Dr.GetInt32(0)

        Cn.Close()
        Return (Resultado <= 0)

    End Function

    ''' <summary>
    ''' Unlike ESTE_ITEM_AINDA_NAO_EXISTE_EM_ALGUMA_NOTA, this check is limited to a single credit
    ''' note and a product code. It returns True when at least one line matches.
    ''' </summary>
    Public Shared Function JA_EXISTE_ESTE_PRODUTO_NO_SEXTO(ByVal CodigoVenda50 As String, ByVal Codigo_Produto50 As String) As Boolean
        ''DEVOLVER TRUE SE EXISTIR, SENÃO FALSE

        'EXECUÇÃO NORMAL
        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        Dim Sql As String = "SELECT Count(CodigoProduto) FROM tb03DetalheContraVendaMercadorias WHERE CodigoContraVenda = ? and CodigoProduto = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoContraVenda", If(CodigoVenda50, ""))
        Cmd.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dr = Cmd.ExecuteReader

        Dr.Read()
        Dim Resultado As Double = Dr.GetInt32(0)
        Cn.Close()

        Return (Resultado > 0)

    End Function

    ''' <summary>
    ''' Counts credit-note lines for the product across every note, not lines of sales. Any count
    ''' above zero gives True.
    ''' </summary>
    Public Shared Function ALGUMA_VEZ_JA_FOI_VENDIDO(ByVal Codigo_Produto50 As String) As Boolean
        ''DEVOLVER TRUE SE EXISTIR, SENÃO FALSE

        'EXECUÇÃO NORMAL
        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        Dim AddCodigoNotaAtiva As String = " WHERE CodigoProduto = ?"
        Dim AddCodigoNotaAtivas As String = AddCodigoNotaAtiva
        Dim OrderBY As String = ""

        Dim Sql As String = "SELECT " & "Count(CodigoProduto)" & " FROM tb03DetalheContraVendaMercadorias" & AddCodigoNotaAtivas & OrderBY
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dr = Cmd.ExecuteReader

        Dr.Read()
        Dim Resultado As Double = Dr.GetInt32(0)

        Cn.Close()
        Return (Resultado > 0)

    End Function

    ''' <summary>
    ''' Sums (PrecoUnitario - DescontoComercial) * Quantidade over the note's lines, with no tax
    ''' included. Example: price 100, discount 10 and quantity 3 give 270. A note with no lines
    ''' returns 0.
    ''' </summary>
    Public Shared Function BUSCAR_PRECO_TOTAL_DE_UMA_VENDA(ByVal CodigoVenda50 As String) As Double

        'EXECUÇÃO NORMAL
        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        Cn.Open()
        Dim Dr As OleDbDataReader

        Dim ValoresDevolvidos As String = "PrecoUnitario, Quantidade, DescontoComercial"
        Dim Sql As String = "SELECT " & ValoresDevolvidos & " FROM tb03DetalheContraVendaMercadorias" & " WHERE CodigoContraVenda = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoContraVenda", If(CodigoVenda50, ""))
        Dr = Cmd.ExecuteReader

        'seleccionar a amount de registo
        Dim VALOR_TOTAL As Double = 0
        Do While Dr.Read
            Dim PRECO_UNITARIO As Double = Dr.GetDouble(0)
            Dim QUANTIDADE_PEDIDA As Integer = Dr.GetInt32(1)
            Dim DESCONTO_UNITARIO As Double = Dr.GetDouble(2)

            ' Despite its name, this value is the line total after the per-unit discount, not the
            ' discount amount.
            Dim VALOR_DESCONTO_TOTAL As Double = (PRECO_UNITARIO - DESCONTO_UNITARIO) * QUANTIDADE_PEDIDA
            Dim VALOR_TOTAL_POR_PRODUTO As Double = VALOR_DESCONTO_TOTAL

            VALOR_TOTAL += VALOR_TOTAL_POR_PRODUTO
        Loop
        Cn.Close()

        Return VALOR_TOTAL

    End Function

End Class
