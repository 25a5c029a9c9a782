' Shows the sales from VendaSoftwareEnvio.LISTAR_VENDAS_PARA_REENVIO in a grid and lets the user
' send, resend or query each one on the electronic invoicing portal, one row at a time or in a
' batch. LISTAR_TODAS_VENDAS rebuilds the grid from scratch and then calls PINTAR_TABELA_INSERCAO
' to colour it. Loading the form, the row button, the batch button, the checkbox and the reload
' button all end in LISTAR_TODAS_VENDAS, so the grid always reflects the stored state after an
' action. Grid columns are read by index everywhere, so the value order in Rows.Add is shared by
' the painter and the click handler.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Torvalor.JalviZa

Public Class FrmEnviaDocumentoNaFE
    ''' <summary>
    ''' Colours the text of every row by its portal status, so it must run after the rows have been
    ''' added.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim estilo As New DataGridViewCellStyle
        Dim quantidaDeTotal As Integer = tabelaClientes.Rows.Count
        For linhaActual = 0 To quantidaDeTotal - 1
            Dim corTitulo As Color = Color.Black
            Dim corFatura As Color = Color.Black
            Dim corRequisicao As Color = Color.Black


            Dim corLinhaAlterfanada As Color = tabelaClientes.Rows(linhaActual).Cells(0).Style.BackColor
            ' Cell 6 is jaFoiNaFE from the listing, already forced to False when the request code
            ' is invalid, so such rows are painted red.
            Dim FoiNaFE As Boolean = tabelaClientes.Rows(linhaActual).Cells(6).Value
            Dim EstadoA As String = tabelaClientes.Rows(linhaActual).Cells(7).Value
            ' Submitted rows are blue for state "V", purple for "I" and orange for any other
            ' state. Rows not submitted are red.
            If FoiNaFE Then
                If EstadoA = "V" Then
                    corTitulo = Color.Blue
                ElseIf EstadoA = "I" Then
                    corTitulo = Color.Purple
                Else
                    corTitulo = Color.Orange
                End If
            Else
                corTitulo = Color.Red
            End If
            ' Only cells 0 to 8 are coloured. The document-type cell and the second button cell, 9
            ' and 10, keep the default colour.
            tabelaClientes.Rows(linhaActual).Cells(0).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(1).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(2).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(3).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(4).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(5).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(6).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(7).Style.ForeColor = corTitulo
            tabelaClientes.Rows(linhaActual).Cells(8).Style.ForeColor = corTitulo

        Next
    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Accepts only a string made entirely of 10 to 17 digits. For example, "1234567890" passes,
    ''' while "123456789" (nine digits) and "12345ABC90" fail.
    ''' </summary>
    Public Shared Function ValidarCodigoNumerico(Texto As String) As Boolean
        ' Verificar se o texto é nulo ou vazio
        If String.IsNullOrEmpty(Texto) Then
            Return False
        End If

        ' Criar uma expressão regular para validar o código (10 a 17 números)
        Dim regex As New Text.RegularExpressions.Regex("^\d{10,17}$")

        ' Verificar se o texto corresponde ao padrão da expressão regular
        Return regex.IsMatch(Texto)
    End Function


    Private Sub LISTAR_TODAS_VENDAS()
        Dim listaDeVendas As New List(Of VendaSoftwareEnvio)
        listaDeVendas = VendaSoftwareEnvio.LISTAR_VENDAS_PARA_REENVIO()
        ' Rows are cleared before refilling, so repeated calls never duplicate entries.
        tabelaClientes.Rows.Clear()
        Dim numeroCliente As Integer = 0

        For Each classe As VendaSoftwareEnvio In listaDeVendas
            ' The counter rises for every sale, including those filtered out at the If below, so
            ' the numbers shown can have gaps.
            numeroCliente = numeroCliente + 1
            Dim numero = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numeroCliente, 3)
            Dim codigoVendaJalviZa = classe.CodigoVendaSige
            Dim codigoCliente = classe.CodigoCliente
            Dim codigoAgtUnica = classe.CodigoVendaAGT


            Dim codigoModuloAgt = classe.CodigoModuloDaActividade
            Dim nomeTipoCliente = classe.CodigoCliente
            Dim nifCliente = classe.NifCliente
            Dim nomeCliente = classe.NomeCliente
            Dim dataVenda = CDate(classe.DataHoraVenda)
            Dim tipoDocumento = classe.CodigoTipoDocumento
            Dim codigoRequisicao = classe.AgtCodigoRequisicaoNaFE
            Dim EstadoRequisicaoStringDefinitivo = classe.AgtEstadoJalnevanFormatadoNaFE
            Dim dataDaUltimaChamada = classe.ValorResidual


            Dim jaFoiNaFE = CBool(classe.AgtFoiSubmetidoNaFE)
            Dim EstadoNAFE = classe.AgtEstadoAgtNaFE
            Dim EstadoSigNAFE = classe.AgtEstadoJalnevanNaFE
            Dim HashQR = classe.CodigoKilapiDado
            Dim AccaoAgt = classe.AccaoNecessaaria
            Dim CodigoTipoDoc = classe.CodigoTipoDocumento
            Dim ValorLiquido = Converter.DEFINIR_PRECISAO_DECIMAL(CDbl(classe.ValorLiquido), 2)
            Dim PrecoVendaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(ValorLiquido, False, "AOA", 4)

            Dim TextoBotao = classe.TextoDoBotao
            Dim textoDoBotao2 = "Corrigir Linha"

            'VALIDAR SE O CODIGO DA FATURA É UM VALOR NUMERICO  QUE SEJA MAIOR QUE UM CERTO COMPRIMENTO
            Dim temRequisicaoCorrecta As Boolean = ValidarCodigoNumerico(codigoRequisicao)
            ' A request code that is not 10 to 17 digits makes the row count as not submitted,
            ' whatever AgtFoiSubmetidoNaFE says.
            If temRequisicaoCorrecta = False Then
                jaFoiNaFE = False
            End If
            ' Unsubmitted rows always appear. Submitted ones appear only while
            ' selectorMostrarEnviado is checked.
            If jaFoiNaFE = False Or selectorMostrarEnviado.Checked Then
                ' Column order: 0 number, 1 sale code, 2 AGT code, 3 request code, 4 state text, 5
                ' button text, 6 submitted flag, 7 portal state, 8 required action, 9 document
                ' type, 10 second button. The painter and click handler depend on these indexes.
                tabelaClientes.Rows.Add(numero, codigoVendaJalviZa, codigoAgtUnica, codigoRequisicao, EstadoRequisicaoStringDefinitivo, TextoBotao, jaFoiNaFE, EstadoNAFE, AccaoAgt, CodigoTipoDoc, textoDoBotao2)
            End If

        Next
        tabelaClientes.ClearSelection()
        ' Painting happens last because it reads cells 6 and 7 of the rows just added.
        PINTAR_TABELA_INSERCAO()
    End Sub
    Private Sub FrmEnviaDocumentoNaFE_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim numeroMaximoNumerico As Integer = FacturacaoElectronica.ProgramadorFE2.MaximoDocNumaRequisicao
        ' Caps the quantity control at the per-request document limit before the first listing.
        Me.textoQuantidadePorEnviar.Maximum = numeroMaximoNumerico
        LISTAR_TODAS_VENDAS()
    End Sub

    ''' <summary>
    ''' The row's ACÇÃO button (cell 5) does what cell 8 asks: ENVIAR or REENVIAR sends the row's
    ''' document, CONSULTAR asks the portal for the state of its request (cell 3).
    ''' </summary>
    Private Sub tabelaClientes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellContentClick
        ' Ignores clicks outside the button column and on the header, whose RowIndex is -1.
        If e.ColumnIndex <> 5 Or e.RowIndex < 0 Then Exit Sub
        Dim Linha As DataGridViewRow = tabelaClientes.Rows(e.RowIndex)
        If Linha.Cells(8).Value = "CONSULTAR" Then
            Dim Estado As New FrmMonoEnvioCompleto
            Estado.rodapeCodigovendaSIGE.Text = Linha.Cells(1).Value
            Estado.rodapeCodigovendaAGT.Text = Linha.Cells(2).Value
            Estado.rodapeCodigoRequisicao.Text = Linha.Cells(3).Value
            Estado.ShowDialog()
        Else
            ' The last argument is True only when cell 8 is "REENVIAR". "ENVIAR", or any other
            ' action that is not "CONSULTAR", sends with False.
            VendasAGT.ENVIAR_NA_AGT(Linha.Cells(1).Value, Linha.Cells(2).Value, MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE, MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE,
                                    Linha.Cells(8).Value = "REENVIAR")
        End If
        ' Relists after either branch so the row shows its new action and state.
        LISTAR_TODAS_VENDAS()
    End Sub

    Private Sub selectorMostrarEnviado_CheckedChanged(sender As Object, e As EventArgs) Handles selectorMostrarEnviado.CheckedChanged
        ' The checkbox is read only inside LISTAR_TODAS_VENDAS, so the grid is rebuilt to apply
        ' it.
        LISTAR_TODAS_VENDAS()
    End Sub
    ''' <summary>
    ''' Sends at most 20 documents that have not gone to the portal, each in its own request as the
    ''' single "Enviar" does, and keeps each reply against its sale.
    ''' </summary>
    Private Sub IR_PARA_ENVIAR_TODOS_ATE_20()
        ' Works from a fresh listing, not the grid, so the checkbox filter does not apply. It
        ' takes the first 20 sales in listing order whose action is "ENVIAR", or fewer if there
        ' are fewer.
        For Each Venda In VendaSoftwareEnvio.LISTAR_VENDAS_PARA_REENVIO().Where(Function(V) V.AccaoNecessaaria = "ENVIAR").Take(20)
            VendasAGT.ENVIAR_NA_AGT(Venda.CodigoVendaSige, Venda.CodigoVendaAGT, MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE, MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE, False)
        Next
        ' The grid is rebuilt once, after the whole batch.
        LISTAR_TODAS_VENDAS()
    End Sub
    Private Sub botaorecarregar_Click(sender As Object, e As EventArgs) Handles botaorecarregar.Click
        LISTAR_TODAS_VENDAS()

    End Sub

    Private Sub botaoNotaDeCredito2_Click(sender As Object, e As EventArgs) Handles botaoNotaDeCredito2.Click

        ' This button runs the batch send of up to 20 pending documents.
        IR_PARA_ENVIAR_TODOS_ATE_20()
    End Sub

End Class
