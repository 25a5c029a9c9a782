' Tracks product stock in an OLE DB database and builds a PDF stock card with iTextSharp. An
' Estoque instance keeps one connection string and uses it to take an invoiced quantity out of a
' product's non-empty lots, lot by lot, returning one ItemDetalhe per lot touched. The shared
' lookups each open their own connection, read one value for a product from tb03Produtos or count
' lots registered on a date, and close it again. CRIAR_FICHA_DE_ESTOQUE_PDF calls
' CRIAR_TABELA_DE_ESTOQUE, which fills a 12-column table from DiarioDoArmazem days and stores the
' current stock total in Total_Existente_no_Estoque80; the PDF prints that total below the table,
' so the table must be built first.
Imports System.Data.OleDb
Imports System.Windows.Forms

Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Instance members work through the connection string given to the constructor; the shared members
''' and both PDF methods take their connection string as a parameter instead.
''' </summary>
Public Class Estoque
    ''' <summary>
    ''' Written by CRIAR_TABELA_DE_ESTOQUE from the day list's current stock total and read by
    ''' CRIAR_FICHA_DE_ESTOQUE_PDF after that call; it holds 0 until a table has been built on this
    ''' instance.
    ''' </summary>
    Public Total_Existente_no_Estoque80 As Int32 = 0
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' The stored string is passed to every LoteNaoVazio, Lote, ItemDetalhe and LoteEstoque this
    ''' instance creates.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub
    ''' <summary>
    ''' Takes the quantity out of the product's lots in the order
    ''' LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA returns them, emptying each lot before moving
    ''' to the next. Example: lots holding 5, 3 and 10 with 12 to subtract give reductions of 5, 3
    ''' and 4, and three ItemDetalhe entries. If the lots hold less than requested, the loop ends
    ''' with a remainder and the returned quantities add up to less than asked. A quantity of zero
    ''' or less touches no lot and returns an empty list.
    ''' </summary>
    Public Function REDUZIR_PRODUTOS_NO_STOCK(St50 As String, TipoItem_P_ou_S50 As String, IdTipoDoc50 As String, Codigo_do_Prodto50 As String, Quantidade_a_Subtrair50 As Integer, Username50 As String, Historico50 As String, Eh_baixa50 As Boolean, Controlar_data_de_expiracao50 As Boolean) As List(Of ItemDetalhe)
        ' The item type is compared upper-cased, so "p", "vd" and "Produto" also count as
        ' products.
        If UCase(TipoItem_P_ou_S50) = "P" Or UCase(TipoItem_P_ou_S50) = "VD" Or UCase(TipoItem_P_ou_S50) = "PRODUTO" Then 'Se o item for produto. Quando for serviço neste lugar retornamos uma lista vazia de itens
            ' The document type is compared exactly as given, so only upper-case "PP" and "OR"
            ' skip the reduction.
            If IdTipoDoc50 = "PP" Or IdTipoDoc50 = "OR" Then 'Se NÃO for factura retornamos uma lista vazia
                Return New List(Of ItemDetalhe)
            Else 'Se for factura
                Dim CLASSE_LOTE_VAZIO As New Torvalor.EmpresaGERAL.LoteNaoVazio(Me.String_de_conexao_local80)

                Dim Data_de_hoje01 As DateTime
                Data_de_hoje01 = Now.Date


                ' The copy counts down what is still to be taken; the original keeps the requested
                ' amount.
                Dim Quantidade_a_extrair01 As Int32 = Quantidade_a_Subtrair50
                Dim copia_de_Quantidade_a_extrair01 As Int32 = Quantidade_a_extrair01
                Dim total_de_lotes_reduzidos2 As Int32 = 0
                Dim resto As Double = 0
                Dim lISTA_DE_ITENS_DETALHES As New List(Of ItemDetalhe)

                Dim Lista_dos_lotes_que_já_estão_actualizados32 As New List(Of Torvalor.EmpresaGERAL.LoteNaoVazio)
                Lista_dos_lotes_que_já_estão_actualizados32 = CLASSE_LOTE_VAZIO.LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA(St50, Codigo_do_Prodto50)

                'INICIAMOS A REDUÇÃO DAS QUANTIDADES EXISTENTES NOS LOTES
                Dim OBJECTO_LOTE As Torvalor.EmpresaGERAL.Lote
                Dim Lista_do_valores_de_reducao01 As New List(Of Torvalor.EmpresaGERAL.ItemDetalhe)

                For Each Lote_que_vai_sofrer_reducao In Lista_dos_lotes_que_já_estão_actualizados32


                    ' Once the copy reaches 0, the remaining lots are skipped without being
                    ' changed or listed.
                    If copia_de_Quantidade_a_extrair01 > 0 Then

                        Dim Quantidade_Reduzida_neste_lote As Int32 = 0
                        Dim Existencia_Actual_neste_lote01 = CInt(Lote_que_vai_sofrer_reducao.Existencia)

                        ' This lot covers the rest, so it gives exactly the remainder, and the
                        ' running total becomes the full requested amount.
                        If Existencia_Actual_neste_lote01 >= copia_de_Quantidade_a_extrair01 Then
                            Quantidade_Reduzida_neste_lote = copia_de_Quantidade_a_extrair01
                            total_de_lotes_reduzidos2 = Quantidade_a_extrair01
                            copia_de_Quantidade_a_extrair01 = 0
                        Else 'Nesta linha a Quntidade a Extrair é maior do que a existencia actual
                            ' This lot is too small, so all of it is taken and the shortfall moves
                            ' on to the next lot.
                            Quantidade_Reduzida_neste_lote = Existencia_Actual_neste_lote01
                            copia_de_Quantidade_a_extrair01 = copia_de_Quantidade_a_extrair01 - Quantidade_Reduzida_neste_lote
                            total_de_lotes_reduzidos2 = total_de_lotes_reduzidos2 + Quantidade_Reduzida_neste_lote
                        End If

                        OBJECTO_LOTE = New Lote(Me.String_de_conexao_local80)
                        ' Each lot is updated in the database inside the loop, before the next lot
                        ' is looked at, so an exception part way through leaves the earlier lots
                        ' already reduced.
                        Dim DEBUG01 = OBJECTO_LOTE.REDUIR_PRODUTO_NUM_LOTE(Lote_que_vai_sofrer_reducao.Id_Lote, Quantidade_Reduzida_neste_lote, Username50, Username50, Historico50, Eh_baixa50)

                        ' One detail item per touched lot carries that lot's id, its purchase
                        ' price and the quantity taken from it, so callers can price the exit by
                        ' lot.
                        Dim ITEM_OBJECTO As New ItemDetalhe(Me.String_de_conexao_local80)

                        ITEM_OBJECTO.Codigo_Lote = Lote_que_vai_sofrer_reducao.Id_Lote
                        ITEM_OBJECTO.Preco_Compra = Lote_que_vai_sofrer_reducao.Preco_Compra
                        ' The item code is set to the literal text "Vazio"; callers receive it as
                        ' is.
                        ITEM_OBJECTO.Codigo_Item = "Vazio"
                        ITEM_OBJECTO.Quantidade = Quantidade_Reduzida_neste_lote
                        ITEM_OBJECTO.CodigoProduto = Codigo_do_Prodto50

                        Lista_do_valores_de_reducao01.Add(ITEM_OBJECTO)


                    End If

                Next

                ' Runs once, after every lot of the product has been reduced, and only when the
                ' caller asks for expiry control.
                If Controlar_data_de_expiracao50 = True Then
                    'PASSO5 ACTUALIZAR A DATA DE EXPIRAÇÃO
                    Dim objecto_LOTE_EM_ESTOQUE As New LoteEstoque(Me.String_de_conexao_local80)
                    Dim Expiracao_foi_actualizada As Boolean = objecto_LOTE_EM_ESTOQUE.ACTUALIZAR_ESTATISTICA23(St50, Codigo_do_Prodto50)
                    ' A failed expiry update only shows a message; the reductions already written
                    ' stand and the list is still returned.
                    If Expiracao_foi_actualizada = False Then
                        MessageBox.Show("A data de expiração não foi actualizada")
                    End If
                End If

                Return Lista_do_valores_de_reducao01

            End If ' -   Fim de 'Se for Factura' - 
        ElseIf UCase(TipoItem_P_ou_S50) = "S" Or UCase(TipoItem_P_ou_S50) = "PS" Or UCase(TipoItem_P_ou_S50) = "SERVICO" Then 'se for serviço retornamos uma lista vazia de lotes
            Return New List(Of ItemDetalhe)
        Else
            ' An unknown type shows a message and returns an empty list, which the return value
            ' alone cannot tell apart from a service.
            MessageBox.Show("TIPO DE ITEM NÃO RECONHECIDO. deve ser: P ou S. Função: Estoque.REDUZIR_PRODUTOS_NO_STOCK")
            Return New List(Of ItemDetalhe)

        End If

    End Function

    ''' <summary>
    ''' Returns True when at least one row of tb03LoteProdutos has DataRegistoStockDiario on the
    ''' given date.
    ''' </summary>
    Public Shared Function Ha_entrada_Hoje(StCon50 As String, Data50 As DateTime) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Ligacao.ConnectionString = StCon50

        Ligacao.Open()
        Dim LEITOR As OleDbDataReader
        ' The date is turned into text in the current culture's default format and parsed back by
        ' cdate inside the query, and the column is passed through cdate too, so both sides are
        ' compared as dates.
        Dim Consulta1 As String = "SELECT count(CodigoLote) FROM tb03LoteProdutos where cdate(DataRegistoStockDiario) = cdate('" & Data50 & "')"
        Comando.CommandText = Consulta1
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao

        Dim Retorno As Boolean = False
        Try
            ' The reader is read once: a count query always yields one row, and GetInt32 expects
            ' an Int32 count.
            LEITOR = Comando.ExecuteReader
            LEITOR.Read()
            Dim Registros As Int32 = LEITOR.GetInt32(0)

            If Registros > 0 Then
                Retorno = True
            End If
        Finally
            ' The Finally closes the connection even when the query or the read throws; the
            ' exception still reaches the caller.
            Ligacao.Close()
        End Try
        Return Retorno
    End Function

    ''' <summary>
    ''' Returns the StockMaximo column for one product code. The next three lookups follow the same
    ''' pattern and differ only in the column they read.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DO_STOCK_MAXIMO(StCon50 As String, CodigoProduto50 As String) As Int32
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Ligacao.ConnectionString = StCon50

        Ligacao.Open()
        Dim LEITOR As OleDbDataReader
        Dim Consulta1 As String = "SELECT StockMaximo FROM tb03Produtos WHERE CodigoProduto = ?"
        Comando.CommandText = Consulta1
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' OLE DB matches parameters by position, so the "?" name does not matter; a Nothing code
        ' is sent as an empty string.
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        Try
            LEITOR = Comando.ExecuteReader
            ' If no product matches, Read returns False and GetInt32 throws, as it does for a
            ' DBNull or non-Int32 value; the Finally still closes the connection.
            LEITOR.Read()
            Return LEITOR.GetInt32(0)
        Finally
            Ligacao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as the maximum, reading the EstoqueVirtual column.
    ''' </summary>
    Public Shared Function BUSCAR_QUANTIDADE_DE_ESTOQUE_VIRTUAL(StCon50 As String, CodigoProduto50 As String) As Int32
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Ligacao.ConnectionString = StCon50

        Ligacao.Open()
        Dim LEITOR As OleDbDataReader
        Dim Consulta1 As String = "SELECT EstoqueVirtual FROM tb03Produtos WHERE CodigoProduto = ?"
        Comando.CommandText = Consulta1
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        Try
            LEITOR = Comando.ExecuteReader
            LEITOR.Read()
            Return LEITOR.GetInt32(0)
        Finally
            Ligacao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as the maximum, reading the StockMinimo column.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DO_STOCK_MINIMO(StCon50 As String, CodigoProduto50 As String) As Int32
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Ligacao.ConnectionString = StCon50

        Ligacao.Open()
        Dim LEITOR As OleDbDataReader
        Dim Consulta1 As String = "SELECT StockMinimo FROM tb03Produtos WHERE CodigoProduto = ?"
        Comando.CommandText = Consulta1
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        Try
            LEITOR = Comando.ExecuteReader
            LEITOR.Read()
            Return LEITOR.GetInt32(0)
        Finally
            Ligacao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as the maximum, reading the LimitePreventivo column.
    ''' </summary>
    Public Shared Function BUSCAR_VALOR_DO_LIMITE_PREVENTIVO(StCon50 As String, CodigoProduto50 As String) As Int32
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Ligacao.ConnectionString = StCon50

        Ligacao.Open()
        Dim LEITOR As OleDbDataReader
        Dim Consulta1 As String = "SELECT LimitePreventivo FROM tb03Produtos WHERE CodigoProduto = ?"
        Comando.CommandText = Consulta1
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        Try
            LEITOR = Comando.ExecuteReader
            LEITOR.Read()
            Return LEITOR.GetInt32(0)
        Finally
            Ligacao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds the body of the stock card: a header row, one row per DiarioDoArmazem day between the
    ''' two dates for the product, and a closing total row. As a side effect it sets
    ''' Total_Existente_no_Estoque80.
    ''' </summary>
    Function CRIAR_TABELA_DE_ESTOQUE(StCon50 As String, Data1 As DateTime, Data2 As DateTime, Codigo_do_Produto50 As String) As iTextSharp.text.pdf.PdfPTable
        ' Every row must add exactly 12 cells; PdfPTable starts a new row after every 12, so a
        ' missing or extra cell would shift all later columns.
        Dim table As New PdfPTable(12)
        table.DefaultCell.Padding = 3
        table.WidthPercentage = 30
        table.HorizontalAlignment = Element.ALIGN_RIGHT
        table.DefaultCell.BorderWidth = 1
        ' The table ends up at full page width here; CRIAR_FICHA_DE_ESTOQUE_PDF later fixes its
        ' width in points.
        table.WidthPercentage = 100

        Dim color As iTextSharp.text.BaseColor = New BaseColor(System.Drawing.Color.Black)


        Dim FONTE_de_10 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Consolas", 12, color)
        ' Header cells, in the order the body uses: number, letter, history, then quantity, price
        ' and total for entries, for exits and for the stock still held.
        table.AddCell("Nº")
        table.AddCell("Letra")
        table.AddCell("Histórico")

        table.AddCell("Qtd")
        table.AddCell("Preço")
        table.AddCell("Total")

        table.AddCell("QTD")
        table.AddCell("Preço")
        table.AddCell("Total")

        table.AddCell("Qtd")
        table.AddCell("Preço")
        table.AddCell("Total")

        Dim Del_NumeroDeLinha As Int32 = 0
        Dim OBjecto_DiarioDoArmazem As New DiarioDoArmazem(StCon50)
        Dim Lista_DE_DIAS_DE_ESTOQUE_01 As New List(Of EmpresaGERAL.DiarioDoArmazem)
        Lista_DE_DIAS_DE_ESTOQUE_01 = OBjecto_DiarioDoArmazem.CRIAR_LISTA_DE_DIAS_DE_ESTOQUE(Data1, Data2, Codigo_do_Produto50)
        ' Read after CRIAR_LISTA_DE_DIAS_DE_ESTOQUE has run on the same object; CInt rounds any
        ' fraction, with halves going to the even integer.
        Total_Existente_no_Estoque80 = CInt(OBjecto_DiarioDoArmazem.STOCK_TOTAL_ACTUAL)

        For Each Dia_do_Armazem In Lista_DE_DIAS_DE_ESTOQUE_01
            ' The row number counts days shown, starting at 1.
            Del_NumeroDeLinha = Del_NumeroDeLinha + 1
            Dim Entradas_Qtd_________________________________ = ""
            Dim Entradas_Preco_______________________________ = ""
            Dim Entradas_Total_______________________________ = ""

            'ENTRADAS
            For Each Entrada In Dia_do_Armazem.LOTES_ENTRANTES
                ' Each value is prefixed with a line break, so a day with entries of 4 and 6 gives
                ' a cell showing an empty line, then 4, then 6; a day with no entries gives an
                ' empty cell.
                Entradas_Qtd_________________________________ = Entradas_Qtd_________________________________ & vbNewLine & Entrada.Quantidade_Entrante
                Entradas_Preco_______________________________ = Entradas_Preco_______________________________ & vbNewLine & Entrada.Preco_de_Compra
                Entradas_Total_______________________________ = Entradas_Total_______________________________ & vbNewLine & Entrada.Total
            Next

            'SAIDAS
            Dim Saidas_Qtd_________________________________ As String = ""
            Dim Saidas_Preco_______________________________ As String = ""
            Dim Saidas_Total_______________________________ As String = ""
            For Each Saida In Dia_do_Armazem.LOTES_CONTRIBUINTES
                Saidas_Qtd_________________________________ = Saidas_Qtd_________________________________ & vbNewLine & Saida.Quantidade_que_Saiu
                Saidas_Preco_______________________________ = Saidas_Preco_______________________________ & vbNewLine & Saida.Preco_de_Compra
                ' Exit totals are computed here as quantity times purchase price, e.g. 3 at 150
                ' gives 450, while entry and stock totals come from each object's Total.
                Saidas_Total_______________________________ = Saidas_Total_______________________________ & vbNewLine & Saida.Quantidade_que_Saiu * Saida.Preco_de_Compra
            Next

            'STOCK ACTUAL
            Dim Stock_Qtd_________________________________ As String = ""
            Dim Stock_Preco_______________________________ As String = ""
            Dim Stock_Total_______________________________ As String = ""
            ' The stock columns list the lots still holding stock for that day, one line per lot,
            ' in the same three-line layout.
            For Each Stock In Dia_do_Armazem.LOTES_AINDA_CHEIOS
                Stock_Qtd_________________________________ = Stock_Qtd_________________________________ & vbNewLine & Stock.Existencia
                Stock_Preco_______________________________ = Stock_Preco_______________________________ & vbNewLine & Stock.Preco_Compra
                Stock_Total_______________________________ = Stock_Total_______________________________ & vbNewLine & Stock.Total
            Next

            Dim color2 As iTextSharp.text.BaseColor = New BaseColor(System.Drawing.Color.Black)

            Dim FONTE_de_10_No_corpo As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Consolas", 12, color2)

            Dim num__________________________2 As Integer = Del_NumeroDeLinha
            Dim letra_________________________2 As String = Dia_do_Armazem.LETRA
            Dim historio______________________2 As String = Dia_do_Armazem.HISTORIO
            Dim Qtd_entradas__________________2 As String = Entradas_Qtd_________________________________
            Dim preco_entrada_________________2 As String = Entradas_Preco_______________________________
            Dim TOTAL_entradas________________2 As String = Entradas_Total_______________________________

            Dim Qtd_saidas____________________2 As String = Saidas_Qtd_________________________________
            Dim Preco_saidas__________________2 As String = Saidas_Preco_______________________________
            Dim total_saidas__________________2 As String = Saidas_Total_______________________________

            Dim Qtd_stock_actual______________2 As String = Stock_Qtd_________________________________
            Dim preco_stock_actual____________2 As String = Stock_Preco_______________________________
            Dim total_stock_actual____________2 As String = Stock_Total_______________________________

            ' Each body cell gets a Phrase in the 12-point Consolas font so the multi-line text
            ' keeps that font; the header cells use the table's default font.
            Dim Coluna_Del_NumeroDeLinha As New Phrase(CStr(num__________________________2), FONTE_de_10_No_corpo)
            Dim Coluna_letra As New Phrase(letra_________________________2, FONTE_de_10_No_corpo)
            Dim Coluna_HISTORIO As New Phrase(historio______________________2, FONTE_de_10_No_corpo)

            Dim Coluna_Qtd_entradas__________________2 As New Phrase(Qtd_entradas__________________2, FONTE_de_10_No_corpo)
            Dim Coluna_preco_entrada_________________2 As New Phrase(preco_entrada_________________2, FONTE_de_10_No_corpo)
            Dim Coluna_TOTAL_entradas________________2 As New Phrase(TOTAL_entradas________________2, FONTE_de_10_No_corpo)

            Dim Coluna_Qtd_saidas____________________2 As New Phrase(Qtd_saidas____________________2, FONTE_de_10_No_corpo)
            Dim Coluna_Preco_saidas__________________2 As New Phrase(Preco_saidas__________________2, FONTE_de_10_No_corpo)
            Dim Coluna_total_saidas__________________2 As New Phrase(total_saidas__________________2, FONTE_de_10_No_corpo)

            Dim Coluna_Qtd_stock_actual______________2 As New Phrase(Qtd_stock_actual______________2, FONTE_de_10_No_corpo)
            Dim Coluna_preco_stock_actual____________2 As New Phrase(preco_stock_actual____________2, FONTE_de_10_No_corpo)
            Dim Coluna_total_stock_actual____________2 As New Phrase(total_stock_actual____________2, FONTE_de_10_No_corpo)

            ' The cells are built empty and filled with AddElement, so the cell's own layout of
            ' the Phrase applies rather than the table's default cell.
            Dim c1_col_Del_NumeroDeLinha As New PdfPCell()
            Dim c2_col_letra As New PdfPCell()
            Dim c3_col_HISTORIO As New PdfPCell()

            Dim c1_col_Qtd_entradas__________________2 As New PdfPCell()
            Dim c2_col_preco_entrada_________________2 As New PdfPCell()
            Dim c3_col_TOTAL_entradas________________2 As New PdfPCell()

            Dim c1_col_Qtd_saidas____________________2 As New PdfPCell()
            Dim c2_col_Preco_saidas__________________2 As New PdfPCell()
            Dim c3_col_total_saidas__________________2 As New PdfPCell()

            Dim c1_col_Qtd_stock_actual______________2 As New PdfPCell()
            Dim c2_col_preco_stock_actual____________2 As New PdfPCell()
            Dim c3_col_total_stock_actual____________2 As New PdfPCell()

            c1_col_Del_NumeroDeLinha.AddElement(Coluna_Del_NumeroDeLinha)
            c2_col_letra.AddElement(Coluna_letra)
            c3_col_HISTORIO.AddElement(Coluna_HISTORIO)

            c1_col_Qtd_entradas__________________2.AddElement(Coluna_Qtd_entradas__________________2)
            c2_col_preco_entrada_________________2.AddElement(Coluna_preco_entrada_________________2)
            c3_col_TOTAL_entradas________________2.AddElement(Coluna_TOTAL_entradas________________2)

            c1_col_Qtd_saidas____________________2.AddElement(Coluna_Qtd_saidas____________________2)
            c2_col_Preco_saidas__________________2.AddElement(Coluna_Preco_saidas__________________2)
            c3_col_total_saidas__________________2.AddElement(Coluna_total_saidas__________________2)

            c1_col_Qtd_stock_actual______________2.AddElement(Coluna_Qtd_stock_actual______________2)
            c2_col_preco_stock_actual____________2.AddElement(Coluna_preco_stock_actual____________2)
            c3_col_total_stock_actual____________2.AddElement(Coluna_total_stock_actual____________2)

            ' Cells are added in header order so each value lands under its heading.
            table.AddCell(c1_col_Del_NumeroDeLinha)
            table.AddCell(c2_col_letra)
            table.AddCell(c3_col_HISTORIO)

            table.AddCell(c1_col_Qtd_entradas__________________2)
            table.AddCell(c2_col_preco_entrada_________________2)
            table.AddCell(c3_col_TOTAL_entradas________________2)

            table.AddCell(c1_col_Qtd_saidas____________________2)
            table.AddCell(c2_col_Preco_saidas__________________2)
            table.AddCell(c3_col_total_saidas__________________2)

            table.AddCell(c1_col_Qtd_stock_actual______________2)
            table.AddCell(c2_col_preco_stock_actual____________2)
            table.AddCell(c3_col_total_stock_actual____________2)

        Next
        ' The closing row has "Total", ten dashes and the stock total, making the 12 cells the
        ' table needs.
        table.AddCell("Total")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        table.AddCell("----")
        ' Shows the total read from DiarioDoArmazem, not a sum of the rows above.
        table.AddCell(CStr(Total_Existente_no_Estoque80))
        Return table
    End Function
    ''' <summary>
    ''' Writes the stock card to Torvalor.pdf in the current working directory, replacing any earlier
    ''' file of that name, then opens it with the program registered for PDF files. The file name
    ''' differs only in case when it is opened, which Windows file names ignore.
    ''' </summary>
    Sub CRIAR_FICHA_DE_ESTOQUE_PDF(StCon50 As String, Data1 As DateTime, data2 As DateTime, Codigo_do_Produto50 As String)
        ' FileMode.Create truncates an existing file, so each run starts from an empty PDF.
        Dim fs As New System.IO.FileStream("Torvalor.pdf", System.IO.FileMode.Create)
        Dim doc As New iTextSharp.text.Document
        Try
        ' The page size must be set before doc.Open; a rotated A4 page is landscape, giving enough
        ' width for the 730-point table.
        doc.SetPageSize(PageSize.A4.Rotate())
        Dim pw As iTextSharp.text.pdf.PdfWriter = PdfWriter.GetInstance(doc, fs)
        doc.Open()

        Dim d1 = New BaseColor(System.Drawing.Color.Black)
        Dim FONTE_de_16_NEGRITO_E_MAIUSCULO As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Consolas", 16, iTextSharp.text.Font.BOLD, d1)

        Dim color As iTextSharp.text.BaseColor = New BaseColor(System.Drawing.Color.Black)


        Dim FONTE_de_12 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Consolas", 12, color)
        'Titulo

        Dim phrase33_______________________________32 As New Phrase("FICHA DE STOCK AO PERIODO DE (" & Data1.ToString("dd-MM-yyyy") & " à " & data2.ToString("dd-MM-yyyy") & ")", FONTE_de_16_NEGRITO_E_MAIUSCULO)

        Dim Paragraf_________________________________ As New Paragraph()
        Paragraf_________________________________.Add(phrase33_______________________________32)
        Paragraf_________________________________.SpacingAfter = 10
        doc.Add(Paragraf_________________________________)

        Dim Tabela_de_estoque_____________________32 As New PdfPTable(12)

        ' The table from CRIAR_TABELA_DE_ESTOQUE is used, and this call also sets
        ' Total_Existente_no_Estoque80 for the paragraph written after the table.
        Tabela_de_estoque_____________________32 = CRIAR_TABELA_DE_ESTOQUE(StCon50, Data1, data2, Codigo_do_Produto50)
        Tabela_de_estoque_____________________32.HorizontalAlignment = Element.ALIGN_CENTER
        ' With LockedWidth set below, the table is exactly 730 points wide regardless of page
        ' margins.
        Tabela_de_estoque_____________________32.TotalWidth = 730
        Tabela_de_estoque_____________________32.SpacingAfter = 10

        ' These widths are relative: they add up to 780 and are scaled to the 730-point total, so
        ' the history column gets 150/780 of it, about 140 points.
        Dim Matriz_abertura_de_colunas_da_tabela12_______32(11) As Integer
        Matriz_abertura_de_colunas_da_tabela12_______32(0) = 30
        Matriz_abertura_de_colunas_da_tabela12_______32(1) = 30
        Matriz_abertura_de_colunas_da_tabela12_______32(2) = 150
        Matriz_abertura_de_colunas_da_tabela12_______32(3) = 50
        Matriz_abertura_de_colunas_da_tabela12_______32(4) = 70
        Matriz_abertura_de_colunas_da_tabela12_______32(5) = 70
        Matriz_abertura_de_colunas_da_tabela12_______32(6) = 50
        Matriz_abertura_de_colunas_da_tabela12_______32(7) = 70
        Matriz_abertura_de_colunas_da_tabela12_______32(8) = 70
        Matriz_abertura_de_colunas_da_tabela12_______32(9) = 50
        Matriz_abertura_de_colunas_da_tabela12_______32(10) = 70
        Matriz_abertura_de_colunas_da_tabela12_______32(11) = 70

        Tabela_de_estoque_____________________32.SetWidths(Matriz_abertura_de_colunas_da_tabela12_______32)
        Tabela_de_estoque_____________________32.LockedWidth = True

        ' Must come after the table is built; before that, the field still holds 0 or an earlier
        ' run's total.
        Dim phrase34_______________________________21 As New Phrase("Stock: " & Total_Existente_no_Estoque80, FONTE_de_16_NEGRITO_E_MAIUSCULO)

        Dim Paragraf_________________________________2 As New Paragraph()
        Paragraf_________________________________2.Add(phrase34_______________________________21)
        ' The table is added before the stock paragraph, so the total appears below it.
        doc.Add(Tabela_de_estoque_____________________32)
        doc.Add(Paragraf_________________________________2)

        Finally
            ' Closing the document finishes writing the PDF into the stream; the stream is closed
            ' after it so the file is complete on disk.
            If doc.IsOpen() Then doc.Close()
            fs.Close()
        End Try
        ' The message and the viewer are reached only when the Try block ended without an
        ' exception.
        MessageBox.Show("RELATÓRIO GERADO COM SUCESSO!")
        Process.Start("TORVALOR.pdf")

    End Sub
End Class
