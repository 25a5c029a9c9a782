' Deducts product stock from batches, reads product stock limits from an OLE DB database, and
' builds a landscape PDF stock card for one product over a date range. REDUZIR_PRODUTOS_NO_STOCK
' walks the product's non-empty batches and takes quantity from each until the request is met. It
' returns one detail record per batch it touched. Each shared lookup function opens its own
' connection, runs one parameterised query and closes the connection. CRIAR_FICHA_DE_ESTOQUE_PDF
' calls CRIAR_TABELA_DE_ESTOQUE, which fills the instance stock total that the PDF then prints, so
' the table must be built before that total is read.
Imports Torvalor.EmpresaGERAL
Imports System.Data.OleDb
Imports iTextSharp.text
Imports System.IO
Imports iTextSharp.text.pdf

''' <summary>
''' Instances hold the connection string used for stock deduction and the total from the last
''' report. The lookup functions are shared and take the connection string as an argument.
''' </summary>
Public Class Estoque
    ''' <summary>
    ''' Starts at zero and is overwritten each time CRIAR_TABELA_DE_ESTOQUE runs.
    ''' CRIAR_FICHA_DE_ESTOQUE_PDF reads it afterwards for the stock line, so it reflects only the
    ''' most recent table built on this instance.
    ''' </summary>
    Public Total_Existente_no_Estoque80 As Integer = 0
    ''' <summary>
    ''' Used by REDUZIR_PRODUTOS_NO_STOCK to build the batch, detail and statistics helpers. The
    ''' report and shared methods take their own connection string instead.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Deducts a quantity of a product across its batches and returns one ItemDetalhe per batch it
    ''' took stock from. Example: a request for 10 with batches holding 4 then 8 takes 4 from the
    ''' first and 6 from the second, returns two records (4 and 6) and leaves any later batches
    ''' alone. If all batches together hold less than requested, the loop ends with the remainder
    ''' unmet and the list shows only what was taken; no error is raised.
    ''' </summary>
    Public Function REDUZIR_PRODUTOS_NO_STOCK(TipoItem_P_ou_S50 As String, Codigo_do_Prodto50 As String,
                      Quantidade_a_Subtrair50 As Integer, Username50 As String,
                      Historico50 As String, Eh_baixa50 As Boolean, Controlar_data_de_expiracao50 As Boolean) As List(Of ItemDetalhe)
        ' The type is upper-cased, so matching ignores case. P, VD and PRODUTO are all treated as
        ' stock-holding products.
        If UCase(TipoItem_P_ou_S50) = "P" Or UCase(TipoItem_P_ou_S50) = "VD" Or UCase(TipoItem_P_ou_S50) = "PRODUTO" Then
            'Primeiro carrregar todos os LOTES ORIGINAIS válidos para a actual data e ord. crescente
            Dim Lote_n_Vazio As New LoteNaoVazio(String_de_conexao_local80)
            Dim Hora_do_movimento As Date = Now.Date
            Dim Quantidade_a_subtrair_restante As Integer = Quantidade_a_Subtrair50
            Dim Qtd_restante_a_subtrair_INICIAL As Integer = Quantidade_a_subtrair_restante
            Dim Quantidade_que_foi_subtraida As Integer = 0
            Dim Quantidade_que_foi_subtraida_true As Double = 0
            Dim Lista_de_Itens_Comprometidos As New List(Of ItemDetalhe)
            Dim Lista_de_Lotes_Nao_Vazios_no_Momento = New List(Of LoteNaoVazio)
            ' Batches are consumed in exactly the order this list returns them, so that order
            ' decides which batch's price each unit leaves at. An empty list means nothing is
            ' deducted and an empty list is returned.
            Lista_de_Lotes_Nao_Vazios_no_Momento = Lote_n_Vazio.LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA(Codigo_do_Prodto50)
            Dim reportar_todos_debitos As List(Of ItemDetalhe) = New List(Of ItemDetalhe)
            For Each lt_n_vz In Lista_de_Lotes_Nao_Vazios_no_Momento
                ' Once the remainder reaches zero, the remaining batches are still iterated but
                ' skipped, so no batch is reduced by a zero quantity.
                If Not Quantidade_a_subtrair_restante <= 0 Then 'significa, ainda tem quantidade por subtrair
                    'Existem 3 possibilidades:
                    'Primeiro. A quantidade exigida para baixar é maior que a que está num lote, neste caso, escravizaria os dois e exigiria a proxima micro-camada
                    'Segundo. A quantidade a ser baixa é suficiente para baixar este lote que escolhemos, sem auxilio de outros lotes.
                    Dim Quantidade_desta_camada_a_ser_baixada As Integer = 0
                    Dim existencia_do_lote = lt_n_vz.Existencia 'No caso acima, será ordem crescente. Se fosse decrescente, seria o contrario
                    ' When this batch covers the whole remainder, it gives exactly the remainder
                    ' and ends the deduction. Otherwise it is emptied completely and the
                    ' difference carries on to the next batch.
                    If existencia_do_lote >= Quantidade_a_subtrair_restante Then
                        Quantidade_desta_camada_a_ser_baixada = Quantidade_a_subtrair_restante
                        Quantidade_que_foi_subtraida = Quantidade_a_Subtrair50
                        Quantidade_a_subtrair_restante = 0
                    Else
                        Quantidade_desta_camada_a_ser_baixada = existencia_do_lote
                        ' With a remainder of 10 and a batch holding 4, the remainder becomes 6
                        ' and 4 is added to the running subtracted total.
                        Quantidade_a_subtrair_restante = Quantidade_a_subtrair_restante - Quantidade_desta_camada_a_ser_baixada
                        Quantidade_que_foi_subtraida = Quantidade_que_foi_subtraida + Quantidade_desta_camada_a_ser_baixada
                    End If

                    Dim Lote As New Lote(String_de_conexao_local80)
                    ' The database reduction of this batch happens here, once per batch, before
                    ' its detail record is built. The user name is passed in both user arguments.
                    Dim Preco_de_compra_deste_lote As Double = Lote.REDUIR_PRODUTO_NUM_LOTE(lt_n_vz.Id_Lote, Quantidade_desta_camada_a_ser_baixada, Username50, Username50, Historico50, Eh_baixa50)
                    Dim Progresso_subtraccao As New ItemDetalhe(String_de_conexao_local80)
                    Progresso_subtraccao.Codigo_Lote = lt_n_vz.Id_Lote
                    ' The recorded purchase price comes from the listed batch, not from the value
                    ' this reduction call returns. The caller thus gets each batch's price
                    ' alongside the quantity taken from it.
                    Progresso_subtraccao.Preco_Compra = lt_n_vz.Preco_Compra
                    Progresso_subtraccao.Codigo_Item = "Vazio" 'Isto significa que os itens comprometidos, perdem o tangel com seu serial, ao menos que ele seja de vigilancia com data de validade.
                    Progresso_subtraccao.Quantidade = Quantidade_desta_camada_a_ser_baixada 'Esta e a quantidade que foi extraida
                    Progresso_subtraccao.CodigoProduto = Codigo_do_Prodto50
                    reportar_todos_debitos.Add(Progresso_subtraccao)
                End If
            Next
            ' The statistics refresh runs only on request and only after all batches are reduced.
            ' If it reports no update the user is told, but the deductions already made are kept
            ' and still returned.
            If Controlar_data_de_expiracao50 = True Then
                Dim Lot_ete = New LoteEstoque(String_de_conexao_local80)
                Dim Houve_Baixa_de_estatistica = Lot_ete.ACTUALIZAR_ESTATISTICA23(String_de_conexao_local80, Codigo_do_Prodto50)
                If Houve_Baixa_de_estatistica = False Then MessageBox.Show("A data de expiração não foi actualizada")
            End If
            'Não havendo actualização aqui, o debito não é sustentado
            'Apenas sei se entrou, se não entrou, o debito não é sustentável.
            Return reportar_todos_debitos
        ElseIf UCase(TipoItem_P_ou_S50) = "S" Or UCase(TipoItem_P_ou_S50) = "PS" Or UCase(TipoItem_P_ou_S50) = "SERVICO" Then  'Testar o tipo de item. deve ser: P ou S.
            ' Services hold no stock, so these types return an empty list without touching any
            ' batch.
            Dim Lista_vazia As List(Of ItemDetalhe) = New List(Of ItemDetalhe)
            'Tem como não ter serviço? Julga que sim. Então desconta a partir de que LOTE?
            Return Lista_vazia
        Else
            ' Any other type shows a message and returns the same kind of empty list a service
            ' gets, so the result alone does not distinguish the two.
            MessageBox.Show("TIPO DE ITEM NÃO RECONHECIDO. deve ser: P ou S. Função: Estoque.REDUZIR_PRODUTOS_NO_STOCK")
            Dim Lista_vazia As List(Of ItemDetalhe) = New List(Of ItemDetalhe)
            Return Lista_vazia
        End If
    End Function
    ''' <summary>
    ''' Returns True when at least one batch row has a daily stock registration date equal to the
    ''' given date. The stored value is converted with cdate before the comparison, and the match is
    ''' exact. A date carrying a time of day therefore only matches rows with that same time.
    ''' </summary>
    Public Shared Function Ha_entrada_Hoje(StCon50 As String, Data50 As Date) As Boolean
        Dim ConEstoque As New OleDbConnection
        Dim ComEstoque As New OleDbCommand
        ConEstoque.ConnectionString = StCon50
        ConEstoque.Open()
        'Buscar todos os codigos de serie e indicar o stock minimo
        Dim CodigoTABELA As String = "SELECT count(CodigoLote) FROM tb03LoteProdutos where cdate(DataRegistoStockDiario) = ?"
        ComEstoque.CommandText = CodigoTABELA
        ' OLE DB binds parameters by position, so the name ? is only a placeholder. The value is
        ' sent typed as a date.
        ComEstoque.Parameters.Add("?", OleDbType.Date).Value = Data50
        ComEstoque.CommandType = CommandType.Text
        ComEstoque.Connection = ConEstoque
        Dim DarEstoque As OleDbDataReader
        DarEstoque = ComEstoque.ExecuteReader()
        ' COUNT always yields one row, so a single Read is enough and column 0 holds the count.
        DarEstoque.Read()
        Dim encontrado = False
        Dim produto_existe = DarEstoque.GetInt32(0)
        If produto_existe > 0 Then
            encontrado = True
        End If
        ConEstoque.Close()
        Return encontrado
    End Function
    ''' <summary>
    ''' Reads the maximum stock of one product, sending a null code as an empty string. If no
    ''' product matches, Read finds no row and GetInt32 throws; a NULL in the column also throws. In
    ''' either case the Finally block closes the connection before the exception leaves.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DO_STOCK_MAXIMO(StCon50 As String, CodigoProduto50 As String) As Integer
        Dim ConEstoque As New OleDbConnection
        Dim ComEstoque As New OleDbCommand
        ConEstoque.ConnectionString = StCon50
        ConEstoque.Open()
        'Buscar todos os codigos de serie e indicar o stock minimo
        Dim CodigoTABELA As String = "SELECT StockMaximo FROM tb03Produtos WHERE CodigoProduto = ?"
        ComEstoque.CommandText = CodigoTABELA
        ComEstoque.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        ComEstoque.CommandType = CommandType.Text
        ComEstoque.Connection = ConEstoque
        Dim DarEstoque As OleDbDataReader
        Try
            DarEstoque = ComEstoque.ExecuteReader()
            DarEstoque.Read()
            Return DarEstoque.GetInt32(0)
        Finally
            ConEstoque.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the product's virtual stock column using the same pattern as the maximum lookup. A
    ''' missing product or NULL value behaves the same way.
    ''' </summary>
    Public Shared Function BUSCAR_QUANTIDADE_DE_ESTOQUE_VIRTUAL(StCon50 As String, CodigoProduto50 As String) As Integer
        Dim ConEstoque As New OleDbConnection
        Dim ComEstoque As New OleDbCommand
        ConEstoque.ConnectionString = StCon50
        ConEstoque.Open()
        'Buscar todos os codigos de serie e indicar o stock minimo
        Dim CodigoTABELA As String = "SELECT EstoqueVirtual FROM tb03Produtos WHERE CodigoProduto = ?"
        ComEstoque.CommandText = CodigoTABELA
        ComEstoque.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        ComEstoque.CommandType = CommandType.Text
        ComEstoque.Connection = ConEstoque
        Dim DarEstoque As OleDbDataReader
        Try
            DarEstoque = ComEstoque.ExecuteReader()
            DarEstoque.Read()
            Return DarEstoque.GetInt32(0)
        Finally
            ConEstoque.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the minimum stock for the product, with the same single-row read and
    ''' close-in-Finally pattern.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DO_STOCK_MINIMO(StCon50 As String, CodigoProduto50 As String) As Integer
        Dim ConEstoque As New OleDbConnection
        Dim ComEstoque As New OleDbCommand
        ConEstoque.ConnectionString = StCon50
        ConEstoque.Open()
        'Buscar todos os codigos de serie e indicar o stock minimo
        Dim CodigoTABELA As String = "SELECT StockMinimo FROM tb03Produtos WHERE CodigoProduto = ?"
        ComEstoque.CommandText = CodigoTABELA
        ComEstoque.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        ComEstoque.CommandType = CommandType.Text
        ComEstoque.Connection = ConEstoque
        Dim DarEstoque As OleDbDataReader
        Try
            DarEstoque = ComEstoque.ExecuteReader()
            DarEstoque.Read()
            Return DarEstoque.GetInt32(0)
        Finally
            ConEstoque.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the product's preventive limit, handling null codes and missing rows like the other
    ''' lookups.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DO_LIMITE_PREVENTIVO(StCon50 As String, CodigoProduto50 As String) As Integer
        Dim ConEstoque As New OleDbConnection
        Dim ComEstoque As New OleDbCommand
        ConEstoque.ConnectionString = StCon50
        ConEstoque.Open()
        'Buscar todos os codigos de serie e indicar o stock minimo
        Dim CodigoTABELA As String = "SELECT LimitePreventivo FROM tb03Produtos WHERE CodigoProduto = ?"
        ComEstoque.CommandText = CodigoTABELA
        ComEstoque.Parameters.AddWithValue("?", If(CodigoProduto50, ""))
        ComEstoque.CommandType = CommandType.Text
        ComEstoque.Connection = ConEstoque
        Dim DarEstoque As OleDbDataReader
        Try
            DarEstoque = ComEstoque.ExecuteReader()
            DarEstoque.Read()
            Return DarEstoque.GetInt32(0)
        Finally
            ConEstoque.Close()
        End Try
    End Function
    ''' <summary>
    ''' Builds a 12-column table: row number, letter and description of the day, then quantity,
    ''' price and total for stock received, stock issued and remaining balance. As a side effect it
    ''' stores the current total stock in Total_Existente_no_Estoque80, which the PDF method relies
    ''' on.
    ''' </summary>
    Public Function CRIAR_TABELA_DE_ESTOQUE(StCon50 As String, Data1 As Date, Data2 As Date, Codigo_do_Produto50 As String) As PdfPTable
        Dim Pdftable As New PdfPTable(12)
        Pdftable.DefaultCell.Padding = 3
        'Tamanho
        Pdftable.WidthPercentage = 30
        Pdftable.HorizontalAlignment = Element.ALIGN_RIGHT
        Pdftable.DefaultCell.BorderWidth = 1
        'Nos posicionamos na tabela
        Pdftable.WidthPercentage = 100
        'Criando cabeçalho
        Dim Cor_da_fonte As New BaseColor(Color.Black)
        Dim Fonte_das_letras As Font = FontFactory.GetFont("Consolas", 12, Cor_da_fonte)
        ' The twelve header cells fill exactly one row. Every later row must also add twelve
        ' cells, or the columns shift.
        Pdftable.AddCell("Nº")
        Pdftable.AddCell("Letra")
        Pdftable.AddCell("Histórico")
        Pdftable.AddCell("Qtd")
        Pdftable.AddCell("Preço")
        Pdftable.AddCell("Total")
        Pdftable.AddCell("QTD")
        Pdftable.AddCell("Preço")
        Pdftable.AddCell("Total")
        Pdftable.AddCell("Qtd")
        Pdftable.AddCell("Preço")
        Pdftable.AddCell("Total")
        'PREENCHER TABELA
        Dim Contador_Geral As Integer = 0
        Dim Datagrid As New DiarioDoArmazem(StCon50)
        Dim Lista_de_dias_de_historico = New List(Of DiarioDoArmazem)
        ' Each element is one day in the range, carrying its incoming, outgoing and still-holding
        ' batch lists.
        Lista_de_dias_de_historico = Datagrid.CRIAR_LISTA_DE_DIAS_DE_ESTOQUE(Data1, Data2, Codigo_do_Produto50)
        ' Read right after the day list is built. It is printed both in the footer row and by the
        ' PDF method.
        Total_Existente_no_Estoque80 = Datagrid.STOCK_TOTAL_ACTUAL
        For Each Linha In Lista_de_dias_de_historico
            Contador_Geral = Contador_Geral + 1
            'Já tenho as colunas com seus valores
            'Lote anterior abrir e colocar aqui a quantidade
            'Lote anterior abrir e colocar aqui o preco_de_compra
            'Lote anterior abrir e colocar aqui o total caso eu tenha errado
            Dim Entrada_col1 As String = ""
            Dim Entrada_col2 As String = ""
            Dim Entrada_col3 As String = ""
            'Criando entradas caso existam
            For Each Lote_Existente In Linha.LOTES_ENTRANTES
                ' Several batches on one day are stacked inside one cell, one value per line. Each
                ' value is preceded by a line break, so every non-empty cell starts with a blank
                ' line.
                Entrada_col1 = Entrada_col1 & vbCrLf & Lote_Existente.Quantidade_Entrante
                Entrada_col2 = Entrada_col2 & vbCrLf & Lote_Existente.Preco_de_Compra
                Entrada_col3 = Entrada_col3 & vbCrLf & Lote_Existente.Total
            Next
            'Criando entradas caso existam                                                                                 
            Dim Saida_col1 As String = ""
            Dim Saida_col2 As String = ""
            Dim Saida_col3 As String = ""
            'Criando entradas caso existam
            For Each Lote_Contribuinte In Linha.LOTES_CONTRIBUINTES
                Saida_col1 = Saida_col1 & vbCrLf & Lote_Contribuinte.Quantidade_que_Saiu
                Saida_col2 = Saida_col2 & vbCrLf & Lote_Contribuinte.Preco_de_Compra
                ' The issued total is computed here as quantity times purchase price; for example,
                ' 6 units at 2.5 show 15. The received and balance totals instead come ready-made
                ' from the batch objects.
                Saida_col3 = Saida_col3 & vbCrLf & (Lote_Contribuinte.Quantidade_que_Saiu * Lote_Contribuinte.Preco_de_Compra)
            Next
            'Criando entradas caso existam
            'Criando Saldo
            Dim Saldo_Qtd As String = ""
            Dim Saldo_Prc As String = ""
            Dim Saldo_Total As String = ""
            'Criando Saldo
            For Each Lote In Linha.LOTES_AINDA_CHEIOS
                Saldo_Qtd = Saldo_Qtd & vbCrLf & Lote.Existencia
                Saldo_Prc = Saldo_Prc & vbCrLf & Lote.Preco_Compra
                Saldo_Total = Saldo_Total & vbCrLf & Lote.Total
            Next
            'Criando Saldo
            'Exibindo resultado
            Dim Cor_da_fonte2 As New BaseColor(Color.Black)
            Dim Fonte_das_letras2 As Font = FontFactory.GetFont("Consolas", 12, Cor_da_fonte2)
            Dim Numero As Integer = Contador_Geral
            Dim Letra_do_DIA As String = Linha.LETRA
            Dim Historio_do_dia As String = Linha.HISTORIO
            ' Each value becomes its own Phrase in the same font and goes into a separate cell,
            ' following the order of the header columns.
            Dim Gerador As Phrase = New Phrase(CStr(Numero), Fonte_das_letras2)
            Dim Gerador1 As Phrase = New Phrase(Letra_do_DIA, Fonte_das_letras2)
            Dim Gerador2 As Phrase = New Phrase(Historio_do_dia, Fonte_das_letras2)
            Dim Gerador3 As Phrase = New Phrase(Entrada_col1, Fonte_das_letras2)
            Dim Gerador4 As Phrase = New Phrase(Entrada_col2, Fonte_das_letras2)
            Dim Gerador5 As Phrase = New Phrase(Entrada_col3, Fonte_das_letras2)
            Dim Gerador6 As Phrase = New Phrase(Saida_col1, Fonte_das_letras2)
            Dim Gerador7 As Phrase = New Phrase(Saida_col2, Fonte_das_letras2)
            Dim Gerador8 As Phrase = New Phrase(Saida_col3, Fonte_das_letras2)
            Dim Gerador9 As Phrase = New Phrase(Saldo_Qtd, Fonte_das_letras2)
            Dim Gerador10 As Phrase = New Phrase(Saldo_Prc, Fonte_das_letras2)
            Dim Gerador11 As Phrase = New Phrase(Saldo_Total, Fonte_das_letras2)
            Dim Celula1 As New PdfPCell
            Dim Celula2 As New PdfPCell
            Dim Celula3 As New PdfPCell
            Dim Celula4 As New PdfPCell
            Dim Celula5 As New PdfPCell
            Dim Celula6 As New PdfPCell
            Dim Celula7 As New PdfPCell
            Dim Celula8 As New PdfPCell
            Dim Celula9 As New PdfPCell
            Dim Celula10 As New PdfPCell
            Dim Celula11 As New PdfPCell
            Dim Celula12 As New PdfPCell
            Celula1.AddElement(Gerador)
            Celula2.AddElement(Gerador1)
            Celula3.AddElement(Gerador2)
            Celula4.AddElement(Gerador3)
            Celula5.AddElement(Gerador4)
            Celula6.AddElement(Gerador5)
            Celula7.AddElement(Gerador6)
            Celula8.AddElement(Gerador7)
            Celula9.AddElement(Gerador8)
            Celula10.AddElement(Gerador9)
            Celula11.AddElement(Gerador10)
            Celula12.AddElement(Gerador11)
            ' Cells are added left to right, and this order must match the header order set above.
            Pdftable.AddCell(Celula1)
            Pdftable.AddCell(Celula2)
            Pdftable.AddCell(Celula3)
            Pdftable.AddCell(Celula4)
            Pdftable.AddCell(Celula5)
            Pdftable.AddCell(Celula6)
            Pdftable.AddCell(Celula7)
            Pdftable.AddCell(Celula8)
            Pdftable.AddCell(Celula9)
            Pdftable.AddCell(Celula10)
            Pdftable.AddCell(Celula11)
            Pdftable.AddCell(Celula12)
        Next
        'exibindo resultado

        Pdftable.AddCell("Total")
        ' The footer is Total, ten dash cells and the stock total, twelve cells in all, so it
        ' completes one full row.
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell("----")
        Pdftable.AddCell(CStr(Total_Existente_no_Estoque80))
        Return Pdftable
    End Function
    ''' <summary>
    ''' Writes the stock card to a fixed file name in the current working directory on a landscape
    ''' A4 page, replacing any earlier file. It then opens the file with the system's default
    ''' viewer. The title shows both dates as day-month-year.
    ''' </summary>
    Public Sub CRIAR_FICHA_DE_ESTOQUE_PDF(StCon50 As String, Data1 As Date, data2 As Date, Codigo_do_Produto50 As String)
        Dim Arquivo As New FileStream("Torvalor.pdf", FileMode.Create)
        Dim Mundo As New Document
        Try
        ' Rotating A4 gives a landscape page, which the 730-point table width set below needs in
        ' order to fit.
        Dim Pdf3 As iTextSharp.text.Rectangle = iTextSharp.text.PageSize.A4.Rotate
        Mundo.SetPageSize(Pdf3)
        Dim Escritor As PdfWriter = PdfWriter.GetInstance(Mundo, Arquivo)
        Mundo.Open()
        'Comando título
        Dim Cor_da_fonte As New BaseColor(Color.Black)
        Dim Fonte_das_letras As Font = FontFactory.GetFont("Consolas", 16, iTextSharp.text.Font.BOLD, Cor_da_fonte)
        Dim Cor_da_fonte3 As New BaseColor(Color.Black)
        Dim Fonte_das_letras3 As Font = FontFactory.GetFont("Consolas", 12, Cor_da_fonte3)
        Dim Titulo As New Phrase("FICHA DE STOCK AO PERIODO DE (" & Data1.ToString("dd-MM-yyyy") & " à " & data2.ToString("dd-MM-yyyy") & ")", Fonte_das_letras)

        Dim Paragrafo As New Paragraph
        Paragrafo.Add(Titulo)
        Paragrafo.SpacingAfter = 10
        Mundo.Add(Paragrafo)
        'COMANDO GERADOR DA TABELA
        Dim Linker As New PdfPTable(12)
        ' This call also sets Total_Existente_no_Estoque80, which must happen before the stock
        ' line below reads it.
        Linker = CRIAR_TABELA_DE_ESTOQUE(StCon50, Data1, data2, Codigo_do_Produto50)



        'FONTE DA TABELA
        Linker.HorizontalAlignment = Element.ALIGN_CENTER
        ' With LockedWidth on, this absolute width is used instead of the percentage width set
        ' when the table was built.
        Linker.TotalWidth = 730
        Linker.SpacingAfter = 10
        Dim tableWidths(11) As Integer
        tableWidths(0) = 30
        tableWidths(1) = 30
        tableWidths(2) = 150
        tableWidths(3) = 50
        tableWidths(4) = 70
        tableWidths(5) = 70
        tableWidths(6) = 50
        tableWidths(7) = 70
        tableWidths(8) = 70
        tableWidths(9) = 50
        tableWidths(10) = 70
        tableWidths(11) = 70
        ' The widths are relative and sum to 780, so they are scaled to the 730-point total. The
        ' description column, for instance, gets 150/780 of it, about 140 points.
        Linker.SetWidths(tableWidths)
        Linker.LockedWidth = True
        'FONTE DA TABELA
        Dim Stock As Integer = Total_Existente_no_Estoque80
        Dim Titulo_de_stock As New Phrase("Stock: " & Stock, Fonte_das_letras)
        Dim syl As New Paragraph
        syl.Add(Titulo_de_stock)

        ' The table is added before the stock paragraph, so the stock figure prints below it.
        Mundo.Add(Linker)
        Mundo.Add(syl)
        Mundo.Close()
        Arquivo.Close()
        Finally
            ' The Finally block closes the document and file even if building the table or writing
            ' fails. In that case the exception continues, and the success message and file
            ' opening are skipped.
            If Mundo.IsOpen() Then Mundo.Close()
            Arquivo.Close()
        End Try
        MessageBox.Show("RELATÓRIO GERADO COM SUCESSO!")
        ' The file is opened through the system shell, so the registered PDF viewer handles it.
        Process.Start("TORVALOR.pdf")
    End Sub
End Class
