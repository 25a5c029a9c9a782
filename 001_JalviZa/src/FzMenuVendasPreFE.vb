Public Class FzMenuVendasPreFE

    Private Sub LISTAR_NOMES_DE_CLIENTES()
        Dim meusNomes As New List(Of String)
        meusNomes = ClienteDaqui.LISTAR_NOMES(BUSCAR_STRING_DE_CONEXAO)
        comboCliente.Items.Clear()
        comboCliente.Items.Add("Todos")
        For Each resultado In meusNomes
            comboCliente.Items.Add(resultado)
        Next

    End Sub
    ''' <summary>
    ''' Colours rows from the hidden cells written by LISTAR_TODAS_VENDAS. It must run after the
    ''' grid is filled, because it only walks rows that already exist.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        ' Cell 11 takes its colour from the boolean in cell 12, not from its own value.
        Dim colunaEstado As Integer = 11
        Dim meuEstilo As New DataGridViewCellStyle
        Dim contador As Integer = 0

        contador = tabelaVendas.Rows.Count

        For i = 0 To contador - 1
            Dim corDaFrente As Color = Color.Black
            Dim corLeitura As Color = Color.Black
            Dim corBarra As Color = Color.Black
            Dim BG As Color = tabelaVendas.Rows(i).Cells(0).Style.BackColor
            Dim EstadoDaFe As String = tabelaVendas.Rows(i).Cells(6).Value
            Dim FoiNaFe As String = tabelaVendas.Rows(i).Cells(8).Value
            Dim valorResidual As Double = tabelaVendas.Rows(i).Cells(9).Value
            Dim CodigoDasqui As String = tabelaVendas.Rows(i).Cells(10).Value
            Dim CodigoDoModuloActividade As String = tabelaVendas.Rows(i).Cells(11).Value
            Dim meuBool As Boolean = tabelaVendas.Rows(i).Cells(12).Value
            Dim estadoDoDocumento As String = tabelaVendas.Rows(i).Cells(13).Value
            Dim total As Double = tabelaVendas.Rows(i).Cells(14).Value


            If meuBool = True Then
                corDaFrente = Color.Green
            Else
                corDaFrente = Color.Red
            End If


            ' Colours the amount cell by how much is still owed against the raw total in cell 14.
            ' For a total of 1000, a residual of 1000 gives red (nothing paid), 400 gives green
            ' (part paid), and 0 or less gives blue.
            If valorResidual > 0 Then

                If valorResidual = total Then
                    corBarra = Color.Red
                Else
                    corBarra = Color.Green
                End If
            Else

                corBarra = Color.Blue
            End If

            ' corLeitura is still black here, so every cell except 4 and 11 is reset to black
            ' text.
            tabelaVendas.Rows(i).Cells(0).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(1).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(2).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(3).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(4).Style.ForeColor = corBarra
            tabelaVendas.Rows(i).Cells(5).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(6).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(7).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(8).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(9).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(10).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(11).Style.ForeColor = corLeitura
            tabelaVendas.Rows(i).Cells(colunaEstado).Style.ForeColor = corDaFrente


            ' Cell 6 holds "Anulado" or "Normal" from LISTAR_TODAS_VENDAS, so a leading "A" marks
            ' an annulled document. Only that cell is shown white on black.
            Dim aH2 As Boolean = (Strings.Left(EstadoDaFe, 1) = "A")
            If aH2 = True Then
                corLeitura = Color.White
                BG = Color.Black
                tabelaVendas.Rows(i).Cells(6).Style.ForeColor = corLeitura
                tabelaVendas.Rows(i).Cells(6).Style.BackColor = BG
            End If
        Next
    End Sub

    ''' <summary>
    ''' EhPorFactura50 is True only when the search comes from pressing Enter in the number field.
    ''' Every other caller passes False.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS(EhPorFactura50 As Boolean)
        Dim meuCodigoCliente As String = "Todos"
        Dim NomeDoCliente As String = comboCliente.Text

        If (UCase(NomeDoCliente) <> "TODOS") AndAlso (String.IsNullOrWhiteSpace(NomeDoCliente) = False) Then
            meuCodigoCliente = ClienteDaqui.BUSCAR_CODIGO_DO_CLIENTE_POR_NOME(NomeDoCliente)
        End If

        Dim meuNumero As String = textoNumeroFactura.Text
        ' The two date pickers' values are passed to the query as strings.
        Dim mainha As String = textodata1.Value
        Dim paiNovo As String = textoData2.Value
        ' Caps how many sales the query is asked to return.
        Dim maxLista As Integer = 10000

        Dim meuResultadoGeral As New List(Of VendaServicosAntigos)
        Dim contador As Integer = 0
        meuResultadoGeral = VendaServicosAntigos.LISTAR_VENDAS(mainha, paiNovo, meuCodigoCliente, meuNumero, EhPorFactura50, maxLista)
        ' The grid is cleared only after the query returns, so a failing query leaves the old rows
        ' in place.
        tabelaVendas.Rows.Clear()
        contador = 0

        For Each resultado In meuResultadoGeral
            contador = contador + 1
            ' Row number built from the running count through the Torvalor helper with length 3.
            Dim No As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)
            Dim Codigo As String = resultado.CodigoVendaSige
            Dim Codigo2 As String = resultado.CodigoCliente
            Dim Codigo3 As String = resultado.CodigoVendaAGT
            Dim Codigo4 As String = resultado.CodigoModuloDaActividade

            Dim IdCliente As String = resultado.CodigoCliente
            Dim NifCliente As String = resultado.NifCliente
            Dim nomeClienteDaVenda As String = resultado.NomeCliente
            Dim dataSelected As Date = resultado.DataHoraVenda
            Dim codigoDoTipoDocumento As String = resultado.CodigoTipoDocumento
            Dim JaSeFezNaAGT As String = "123"
            Dim JaSeFezNoSige As String = "123"
            Dim valorResidual As String = resultado.ValorResidual
            Dim EhServico As Boolean = "123"
            Dim EhNoPortal As String = "123"
            Dim EhDaKilapi As String = resultado.CodigoKilapiDado
            Dim NomedoModulo = "SERVIÇO"
            Dim valorBruto As String
            ' Display copy of the net value. The unformatted ValorLiquido also goes into cell 14,
            ' because the painter compares numbers against it.
            valorBruto = Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(resultado.ValorLiquido, False, "AOA", 4)
            Dim MyResult As String
            MyResult = dataSelected
            Dim EstadoDoDocumento As String
            EstadoDoDocumento = "Normal"
            If resultado.EstadoDoDocumento = "A" Then
                EstadoDoDocumento = "Anulado"
            End If

            ' Column order is relied on elsewhere: 1 is the Sige code, 2 the AGT code, 6 the
            ' status text, 7 the client code, 8 the document type, 9 the residual, 12 the boolean
            ' read by the painter, 14 the raw net value and 15 CodigoKilapiDado.
            tabelaVendas.Rows.Add(No, Codigo, Codigo3, MyResult, valorBruto, nomeClienteDaVenda, EstadoDoDocumento, Codigo2, codigoDoTipoDocumento, valorResidual, JaSeFezNaAGT, JaSeFezNoSige, EhServico, EhNoPortal, resultado.ValorLiquido, EhDaKilapi, NomedoModulo)
        Next
        ' Clears the default selection so that no row counts as selected until the user picks one.
        tabelaVendas.ClearSelection()
        PINTAR_TABELA_INSERCAO()
    End Sub

    Private Sub IR_PARA_EMITIR_NOVA_FACTURA(IdTipo50 As String)
    End Sub

    Private Sub IR_PARA_ANULAR_FACTURA()
        Dim linhaSelecionada As Integer
        Dim meuEstado As String
        Dim minhaMensagem As String



        linhaSelecionada = tabelaVendas.SelectedRows.Count

        If linhaSelecionada = 1 Then

        Else
            minhaMensagem = "Por favor seleccione um documento!"
            MessageBox.Show(minhaMensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub IR_PARA_EMITIR_NOVO_RECIBO()
        Dim linhaSelecionada As Integer
        Dim meuEstado As String
        Dim minhaMensagem As String
        Dim Coisa1 As String

        linhaSelecionada = tabelaVendas.SelectedRows.Count


        If linhaSelecionada = 1 Then
            ' A receipt needs an open shift, and the state is compared case-insensitively with
            ' "ABERTO".
            If UCase(Navegacao.EstadoDaMinhaCaixaPT) = "ABERTO" Then
                Coisa1 = "PS"
                Dim codigoDoDocumento As String = tabelaVendas.SelectedRows(0).Cells(1).Value
                Dim FoiNaFe As String = tabelaVendas.SelectedRows(0).Cells(8).Value
                Dim valorResidual As Double = tabelaVendas.SelectedRows(0).Cells(9).Value
                Dim idCliente As String = tabelaVendas.SelectedRows(0).Cells(7).Value
                Dim CodigoModuloDoDocumento As String = tabelaVendas.SelectedRows(0).Cells(15).Value

                ' The checks run in order: something must still be owed, and then the document
                ' type in cell 8 must be "FT". Any other type, such as an invoice-receipt, is
                ' refused.
                If valorResidual > 0 Then
                    If FoiNaFe = "FT" Then
                        ' Passes "PS" as the document kind and cell 15, the CodigoKilapiDado
                        ' value, as the document's module code. The grid is then reloaded without
                        ' the number filter so the new residual shows.
                        ModuloEmitirDocumentoDeFacturacao.EMITIR_UM_RECIBO(Coisa1, codigoDoDocumento, idCliente, CodigoModuloDoDocumento)
                        LISTAR_TODAS_VENDAS(False)
                    Else
                        minhaMensagem = "Esta é uma factura Recibo. Não pode gerar Recibo!"
                        MessageBox.Show(minhaMensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Else
                    minhaMensagem = "Este documento já foi totalmente liquidado!"
                    MessageBox.Show(minhaMensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else

                minhaMensagem = "Por favor, primeiro abra o turno!"
                MessageBox.Show(minhaMensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            minhaMensagem = "Por favor seleccione um documento!"
            MessageBox.Show(minhaMensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub IR_PARA_FACTURA_SEGUNDA_VIA()
        Dim linhaSelecionada As Integer
        Dim meuEstado As String
        Dim minhaMensagem As String
        linhaSelecionada = tabelaVendas.SelectedRows.Count

        If linhaSelecionada = 1 Then
            Dim codigoDoDocumento As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            ' Cell 2 holds the AGT code, which is passed as the hash argument.
            Dim CodigoHash As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim idTipoDoDocumento As String = tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim EhFT As String = tabelaVendas.SelectedRows(0).Cells(8).Value
            Dim idCliente As String = tabelaVendas.SelectedRows(0).Cells(7).Value
            ' The printer gets the data folder, the current connection string and the logged-in
            ' user, and is asked to show the PDF.
            Dim diretorio As String = PastaDeDados80
            Dim MostrarPdf As Boolean = True
            Dim seg As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
            ModuloImprimirFactura.IMPRIMIR_DOCUMENTO_DE_VENDA(seg, codigoDoDocumento, CodigoHash, idCliente, diretorio, EhFT, MostrarPdf, UsernameLogado)
        Else
            minhaMensagem = "Por favor seleccione um documento!"
            MessageBox.Show(minhaMensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


    ''' <summary>
    ''' Annuls the selected service invoice with a credit note against it (FrmTelaDeNC).
    ''' </summary>
    Private Sub IR_PARA_ANULAR_VENDA()
        ' Sends the footer's item type, "NC", the AGT code and the Sige code of the selected row.
        ' The grid is reloaded afterwards so that an annulled row turns to "Anulado".
        If tabelaVendas.SelectedRows.Count = 1 Then
            Controlo.IR_PARA_TELA_DE_VENDA(rodapeTipoItem.Text, "NC", tabelaVendas.SelectedRows(0).Cells(2).Value, tabelaVendas.SelectedRows(0).Cells(1).Value)
            LISTAR_TODAS_VENDAS(False)
        Else
            MessageBox.Show("Por favor seleccione um documento!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Client names load first because the sales search reads comboCliente.Text.
    ''' </summary>
    Private Sub FzMenuVendasPreFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_NOMES_DE_CLIENTES()

        LISTAR_TODAS_VENDAS(False)
    End Sub

    Private Sub notaoAnular_Click(sender As Object, e As EventArgs) Handles notaoAnular.Click
        IR_PARA_ANULAR_VENDA()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        IR_PARA_EMITIR_NOVO_RECIBO()
    End Sub
    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click
        LISTAR_TODAS_VENDAS(False)
    End Sub
    Private Sub textoNomeOuNif_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoNumeroFactura.KeyPress
        ' Chr(13) is the Enter key, so only Enter triggers the number-based search.
        If e.KeyChar = Chr(13) Then
            LISTAR_TODAS_VENDAS(True)
        End If
    End Sub

    Private Sub comboCliente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboCliente.SelectedIndexChanged
        LISTAR_TODAS_VENDAS(False)
    End Sub

End Class
