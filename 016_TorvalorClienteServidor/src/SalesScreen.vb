' Runs a Windows Forms sales screen. On load it starts a sale and fills the product tables, client
' names and payment forms. The user picks a client through a dialog, picks a payment form in a
' combo, and adds items with a button or a grid double-click. The footer status labels hold the
' sale's state: the sale code, client code, connection mode and totals that the other methods
' read. Finishing collects those values, builds a JSON request and sends it through
' EnviarDadosAsync, which also fetches client names when the connection mode is "API".
Imports System.IO
Imports System.Net

Partial Public Class SalesScreen
    Inherits System.Windows.Forms.Form

    '============================================================================================================================================
    '===           DECLARAR CONTROLOS
    '============================================================================================================================================

    Public WithEvents rodapeUsername As ToolStripStatusLabel
    Public WithEvents ToolStripStatusLabel38 As ToolStripStatusLabel
    Public WithEvents rodapeCodigoCliente As ToolStripStatusLabel
    ''' <summary>
    ''' Holds the code that identifies the sale. It becomes the sale code in the finish request and
    ''' is copied into the client-choice dialog.
    ''' </summary>
    Public WithEvents rodapeCodigoVenda As ToolStripStatusLabel
    Public WithEvents rodapeIdForma As ToolStripStatusLabel

    ''' <summary>
    ''' Every footer label read below as a number must hold text that converts under the current
    ''' culture. Empty text or text that is not a number throws InvalidCastException and stops
    ''' the method. The sale goes to the server's /finalizarvenda, whose answer comes back.
    ''' </summary>
    Private Async Function IR_PARA_CONCLUIR_A_VENDA() As Task(Of String)
        ' The payment form is taken from the combo's visible text, not from its selected item, and
        ' goes into the request as the payment form.
        Dim FORMA_DEPAGAMENTO = comboFormaPagamento.Text
        Dim ESTADO_FIANCEIRO_DO_DOCUMETO = "NU"
        Dim codigo_da_venda = rodapeCodigoVenda.Text

        Dim DATA_ENVIO As Date = textoDataEnvio.Value

        Dim DATA_DE_HOJE As Date = Date.Now.Date
        Dim DATA_DE_HOJE_COM_HORAS As Date = Date.Now


        ' The object gathers identity, client, date and amount fields from the footer labels; only
        ' some of them are passed on to the request built below.
        Dim ObjConcluirVenda As New ConcluirVenda 'CLASSE PARA MANIPULAR VENDAS
        ' DADOS TECNICOS DO DOCUMENTO
        ObjConcluirVenda.CodigoDocumento = "Vazio"
        ObjConcluirVenda.CodigoVendaSIGE = rodapeCodigoVenda.Text
        ObjConcluirVenda.CodigoTipoDocumento = rodapeCodigoTipoDocumento.Text   ' pode ser  FT, NC , ...
        ObjConcluirVenda.CodigoDaActividade = rodapeCodigoActividadeEconomicaAGT.Text
        ObjConcluirVenda.DataRegistoDiario = Date.Now.Date  ' DATA DE HOJE

        ObjConcluirVenda.EstadoDoDocumento = "N"   ' estado do documento: 'N'ormal ou 'A'
        ObjConcluirVenda.MotivoDaAlteracaoDoEstado = "Emissão do documento"
        ObjConcluirVenda.UsernameUltimoModificador = rodapeUsername.Text ' USERNAME QUE MODIFICOU O DOCUMENTO POR ULTIMO
        ObjConcluirVenda.UsernameEmissorDaFactura = rodapeUsername.Text


        ' DADOS DO CLIENTE

        ObjConcluirVenda.Codigo_do_Cliente = rodapeCodigoCliente.Text ' cliente que comprou
        ObjConcluirVenda.Cidade_do_cliente = "Vazio"

        ObjConcluirVenda.Endereco_do_cliente = "Vazio"
        ObjConcluirVenda.EnderecoDeCargaXML = "Vazio"
        ObjConcluirVenda.EnderecoDeDescargaXML = "Vazio"

        ObjConcluirVenda.Codigo_da_Serie = rodapeCodigoSerie.Text

        ObjConcluirVenda.Versao_da_Chave_privada = "Vazio"
        ObjConcluirVenda.OrigemDoDocumento = "Vazio"
        ObjConcluirVenda.FormaDepagamentoXML = "Vazio"
        ObjConcluirVenda.MoedaXML = "Vazio"
        ObjConcluirVenda.OrderReferencesXML50 = "Vazio"
        ObjConcluirVenda.AcordosXMLXML = "Vazio"
        ObjConcluirVenda.ReferencesXML50 = "Vazio"

        ObjConcluirVenda.TelefoneCliente = rodapeTelefoneCliente.Text
        ObjConcluirVenda.NifCliente = rodapeNifCliente.Text
        ObjConcluirVenda.ApelidoCliente = legendaNomeCliente2.Text
        ObjConcluirVenda.LocalEntrega_Aqui_Ali = "Vazio"
        ObjConcluirVenda.MoradaCliente = "Vazio"
        ObjConcluirVenda.QuantroDigitos = "xxxx"
        ObjConcluirVenda.Codigo_do_Pais_do_Cliente = rodapeCodigoPais.Text

        ' DATAS DO DOCUMENTO
        ObjConcluirVenda.DataDaUltimaModificacaoAGT = DATA_DE_HOJE
        ObjConcluirVenda.DataDaAssinaturaDigital = DATA_DE_HOJE
        ObjConcluirVenda.Data_Envio = DATA_ENVIO
        ObjConcluirVenda.DataHoraVenda = DATA_DE_HOJE_COM_HORAS  ' hora da venda
        ObjConcluirVenda.DataVenda = DATA_DE_HOJE   ' data da venda
        ' Fiscal year and month come from today's date, not from the send date picked in
        ' textoDataEnvio.
        ObjConcluirVenda.Ano_fiscal = DATA_DE_HOJE.Year



        ObjConcluirVenda.Mes_fiscal = DATA_DE_HOJE.Month
        ObjConcluirVenda.NumeroPrestacoes = 1
        ObjConcluirVenda.PrazoEmDias = 0 ' dias que o cliente tem para pagar



        ' Declared Double, so the label text converts here; the same value is later both
        ' ValorFinalmente and the request's final value.
        Dim VALOR_FINAL As Double = rodapeValorFinalmente.Text
        ObjConcluirVenda.Valor_Debito = 0.0
        ObjConcluirVenda.Valor_Credito = 0.0

        ObjConcluirVenda.ValorTotalSemDescontosEMiMPOSTO = rodapeTotalSemDesconto.Text ' valor da linha
        ObjConcluirVenda.dESCONTOcOMERCIAL = rodapeDescontoComercial.Text
        ObjConcluirVenda.dESCONTOfINANCEIRO = rodapeDescontoFinanceiro.Text
        ' Total discount is commercial plus financial, e.g. 300 + 200 gives 500 when both labels
        ' hold numbers.
        ObjConcluirVenda.ValorDescontoTotal = ObjConcluirVenda.dESCONTOcOMERCIAL + ObjConcluirVenda.dESCONTOfINANCEIRO

        ObjConcluirVenda.ValorTotalComDescontoSemImposto = rodapeTotalComDescontoSemIva.Text
        ObjConcluirVenda.ValorDoImposto = rodapeTotalIVA.Text

        ObjConcluirVenda.ValorImpostoExtra = 0.0
        ' Extra tax is fixed at zero just above, so the total tax equals the footer IVA value.
        ObjConcluirVenda.ValorImpostoTotal = ObjConcluirVenda.ValorImpostoExtra + ObjConcluirVenda.ValorDoImposto

        ObjConcluirVenda.ValorTotalComDescontoComImposto = rodapeTotalComDescontoComIVA.Text
        ObjConcluirVenda.vALORrETENCAOnAfONTE = rodapeRetencao.Text     ' retencao na fonte
        ObjConcluirVenda.ValorRetencaoExtra = rodapeRetencaoExtra.Text
        ' Total withholding adds source withholding and extra withholding, e.g. 70 + 30 gives 100.
        ObjConcluirVenda.ValorRetencaoTotal = ObjConcluirVenda.vALORrETENCAOnAfONTE + ObjConcluirVenda.ValorRetencaoExtra

        ObjConcluirVenda.ValorFinalmente = VALOR_FINAL
        ObjConcluirVenda.TaxaJuros = 0.0


        ObjConcluirVenda.CaeAGT = rodapeCodigoActividadeEconomicaAGT.Text  ' codigo actividade economica
        ObjConcluirVenda.NomeCliente = legendaNomeCliente2.Text ' nome do cliente
        ' The taxable value is set to the total after discount without tax, the amount
        ' before tax.
        ObjConcluirVenda.ValorTributavel = ObjConcluirVenda.ValorTotalComDescontoSemImposto

        ' DINHEIRO QUE ENTROU NOS COFRES
        ObjConcluirVenda.ValorCaixa = rodapeValorCaixa.Text
        ObjConcluirVenda.ValorBanco = rodapeValorBanco.Text
        ObjConcluirVenda.ValorAdiantado = rodapeValorAdiantado.Text

        ObjConcluirVenda.ValorPrazo = rodapeValorDivida.Text
        ObjConcluirVenda.ValorPagoAgoraDuranteAvenda = rodapeValorPagoAgora.Text

        ' Settled amount counts cash, bank and advance, e.g. 5000 + 3000 + 2000 gives 10000.
        ObjConcluirVenda.GlobalValorLiquidadoNaFactura = ObjConcluirVenda.ValorCaixa + ObjConcluirVenda.ValorBanco + ObjConcluirVenda.ValorAdiantado

        ' Leaves out the advance, so only money handed over now counts, e.g. cash 6000 plus bank
        ' 4000 gives 10000.
        ObjConcluirVenda.ValorEntreGueParaAferirtroco = ObjConcluirVenda.ValorCaixa + ObjConcluirVenda.ValorBanco

        ObjConcluirVenda.CodigoMoeda = rodapeCodigoMoeda.Text
        ObjConcluirVenda.TaxaMoeda = rodapeTaxaMoeda.Text
        ObjConcluirVenda.ValorMoedaExtrangeira = 0.0

        ObjConcluirVenda.Lista_de_produtos_em_XML = "Vazio"
        ObjConcluirVenda.DOcumentoJSON = "Vazio"
        ObjConcluirVenda.FormasDePagamentoJSON = "Vazio"

        Dim ValorTotalEmJson As Double = ObjConcluirVenda.ValorTotalComDescontoSemImposto + ObjConcluirVenda.ValorDoImposto
        Dim codjason As String = "Vazio"
        Dim docXMl As String = "Vazio"

        ' CStr formats the financial discount with the current culture's decimal separator. The
        ' send date is written as year-month-day with dashes, independent of culture.
        Dim Pedido As String = ConcluirVendaAPI.CRIAR_JSON_PARA_INICIALIZAR_VENDA(codigo_da_venda, FORMA_DEPAGAMENTO, ObjConcluirVenda.CodigoTipoDocumento, ObjConcluirVenda.CodigoMoeda,
                                                                                VALOR_FINAL, CStr(ObjConcluirVenda.dESCONTOfINANCEIRO), DATA_ENVIO.ToString("yyyy-MM-dd"))
        ' The answer text is returned unchanged; on any failure EnviarDadosAsync has already shown
        ' a message and yields an empty string.
        Return Await EnviarDadosAsync("http://localhost:8080/finalizarvenda", Pedido)
    End Function

    ''' <summary>
    ''' Walks the detail lines from BalcaoDetalheVenda.CRIAR_LISTA and reads each line's product
    ''' code, name, item code and quantity into locals.
    ''' </summary>
    Private Sub LISTAR_ITENS()

        Dim ObjTABELA_CENTRAL As New List(Of BalcaoDetalheVenda)
        ObjTABELA_CENTRAL = BalcaoDetalheVenda.CRIAR_LISTA()

        For Each Obj As BalcaoDetalheVenda In ObjTABELA_CENTRAL
            Dim codigo As String = Obj.CodigoProduto
            Dim desigficcão = Obj.NomeProduto
            Dim indexador = Obj.CodigoItem
            Dim qty = Obj.Quantidade

        Next

    End Sub


    Private Sub CARREGAR_TODAS_TABELAS()
        LISTAR_TODOS_PRODUTOS()
        LISTAR_PRODUTOS_DO_CEXTO()
    End Sub
    ''' <summary>
    ''' Starts the sale before loading the tables, clients and payment forms. Because
    ''' LISTAR_CLIENTES is Async Sub, in API mode the client combo may fill after the form is
    ''' already shown.
    ''' </summary>
    Private Sub SalesScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        INICIALIZAR_VENDA()
        CARREGAR_TODAS_TABELAS()
        LISTAR_CLIENTES()

        LISTAR_FORMAS_DE_PAGAMENTO()

    End Sub

    ''' <summary>
    ''' Sends the JSON body as a POST and returns the whole response read as UTF-8. Any exception,
    ''' including an HTTP error status raised as WebException, is shown in a message box and turns
    ''' into "".
    ''' </summary>
    Public Async Function EnviarDadosAsync(url As String, jsonData As String) As Task(Of String)
        Try

            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
            request.Method = "POST"
            request.ContentType = "application/json; charset=utf-8"

            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonData)
            ' Content length is the UTF-8 byte count, not the character count; "ã" is one
            ' character but two bytes.
            request.ContentLength = byteArray.Length

            ' The body must be fully written and the request stream closed before asking for the
            ' response.
            Using dataStream As Stream = Await request.GetRequestStreamAsync()
                Await dataStream.WriteAsync(byteArray, 0, byteArray.Length)
            End Using

            Using response As HttpWebResponse = DirectCast(Await request.GetResponseAsync(), HttpWebResponse)

                Using reader As StreamReader = New StreamReader(response.GetResponseStream(), System.Text.Encoding.UTF8)
                    Dim responseText As String = Await reader.ReadToEndAsync()
                    Return responseText
                End Using

            End Using

        Catch ex As Exception
            MessageBox.Show("Erro ao enviar dados: " & ex.Message)
            Return ""
        End Try
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        BUSCAR_E_ESCREVER_UM_CLIENTE1()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        LISTAR_CLIENTES()
    End Sub

    ''' <summary>
    ''' Button1 and a double-click on the product grid both build the item JSON the same way.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CRIAR_JSON_DO_ITEM()

    End Sub

    Private Sub tabelaPRODUTOS_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaPRODUTOS.CellDoubleClick
        CRIAR_JSON_DO_ITEM()
    End Sub

    ''' <summary>
    ''' The dialog gets the current client code, sale code and connection mode through its own
    ''' footer labels. ShowDialog blocks until it closes, so the chosen client is read back only
    ''' afterwards.
    ''' </summary>
    Private Sub legendaNomeCliente2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles legendaNomeCliente2.LinkClicked
        Dim tela As New FrmEscolherCliente
        tela.rodapeCodigoCliente.Text = rodapeCodigoCliente.Text
        tela.rodapeCodigoVenda.Text = rodapeCodigoVenda.Text
        tela.rodapeConexao.Text = rodapeConexao.Text
        tela.ShowDialog()
        tela.Dispose()

        BUSCAR_E_ESCREVER_UM_CLIENTE1()
    End Sub

    ''' <summary>
    ''' Fires on every selection change, including changes made in code.
    ''' </summary>
    Private Sub comboFormaPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboFormaPagamento.SelectedIndexChanged
        BUSCAR_E_ESCREVER_UMA_FORMA_DE_PAGAMENTO()
    End Sub

    ''' <summary>
    ''' The server answers the confirmed sale's invoice (JSON) or "Vazio"; an empty answer is a
    ''' failure that EnviarDadosAsync has already shown.
    ''' </summary>
    Private Async Sub botaoConcluir_Click(sender As Object, e As EventArgs) Handles botaoConcluir.Click
        ' The sale code is read before the await so the failure message names the sale that was
        ' sent.
        Dim codigoVenda = rodapeCodigoVenda.Text
        Dim Factura As String = Await IR_PARA_CONCLUIR_A_VENDA()
        ' An answer starting with "{" is parsed as JSON and must contain CodigoDocumentoAGT. Any
        ' other non-empty answer, such as "Vazio", counts as a refused sale and the form stays
        ' open.
        If Factura.StartsWith("{") Then
            MessageBox.Show("A VENDA FOI FINALIZADA COM SUCESSO: " & Newtonsoft.Json.Linq.JObject.Parse(Factura)("CodigoDocumentoAGT").ToString)
            Me.Close()
        ElseIf Factura <> "" Then
            MessageBox.Show("A VENDA " & codigoVenda & " NÃO FOI FINALIZADA.")
        End If
    End Sub

    ''' <summary>
    ''' In "API" mode it posts a fixed sample client as the request body to the server; in any other
    ''' mode it asks CriaJson to build the list from the connection text.
    ''' </summary>
    Private Async Sub LISTAR_CLIENTES()

        Dim ConexaoEFormato As String = rodapeConexao.Text
        Dim listaVazia As String = "Vazio"
        If ConexaoEFormato = "API" Then

            Dim Obj As New BalcaoCliente
            Obj.CodigoCliente = "1"
            Obj.NomeCliente = "João"

            Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(Obj)


            listaVazia = Await EnviarDadosAsync("http://localhost:8080/listarnomesdeclientes", jsonString)

        Else
            listaVazia = CriaJson.CRIAR_JSON_DE_LISTA_DE_NOMES_DE_CLIENTES(ConexaoEFormato)
        End If


        Dim LISTA_DE_STRINGS_NOMES As New List(Of String)
        LISTA_DE_STRINGS_NOMES = BalcaoCliente.CONVERTER_JSON_PARA_LISTA_DE_STRING(listaVazia)

        ' The combo is cleared first, so calling this again, from load or Button2, replaces the
        ' names instead of appending them.
        comboClientes.Items.Clear()

        For Each Obj_Nome As String In LISTA_DE_STRINGS_NOMES
            comboClientes.Items.Add(Obj_Nome)
        Next

    End Sub

End Class
