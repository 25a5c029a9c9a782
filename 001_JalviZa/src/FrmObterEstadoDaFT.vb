' Queries the electronic-invoicing service for the status of the current fiscal year's FT
' documents and lists them in tabelaClientes when the form loads. ConsultarFactura27.OBTER_ESTADO1
' builds and sends the request and returns a JSON string, which is parsed back into a
' ConsultarFactura27 object. Each returned document becomes a grid row that holds its display
' status, the local sale code found by document number, its raw status and its error text.
' Clicking the action cell of one row, or pressing botaoGravar to process every row, passes those
' cells to Venda.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD. The column order written by LISTAR_TODAS_VENDAS
' must match the cell indices that both handlers read.
Imports Torvalor
Imports Torvalor.ACCESS
Imports Torvalor.UniversalForms
Imports System.Text.Json
Imports FacturacaoElectronica
Imports Torvalor.AGT

Public Class FrmObterEstadoDaFT


    ''' <summary>
    ''' Has an empty body, so calling it after the grid is filled changes nothing.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
    End Sub


    ''' <summary>
    ''' Runs one status query and rebuilds the grid from the response, or shows the error in
    ''' detalhesRespostaServidor.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS()

        Dim chavePRIVADAdoPROGRAMADORdeFE As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE()
        Dim chavePUBLICAdoPROGRAMADORdeFE As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE()
        Dim chavePRIVADAdoCLIENTEdeFE As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE()
        Dim chavePUBLICAdoCLIENTEdeFE As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE()

        Dim buscarAPENASemRASCUNHO As Boolean = True
        Dim versaoDaApiDaFe As String = Navegacao.cyvatix.VersaoDaApiDaFE
        ' The request id is taken from the footer field's text as it stands when the form loads.
        Dim idDaRequisicao As String = Me.rodapeCodigoRequisicao.Text
        Dim caminho As String = Navegacao.cyvatix.Caminho_ObterEstado
        Dim user As String = Navegacao.cyvatix.User80
        Dim senha As String = Navegacao.cyvatix.Senha80
        Dim nifDaEMPRESA As String = Navegacao.NifDaEmpresa
        Dim chavePRIVADAdoPROGRAMADOR As String = chavePRIVADAdoPROGRAMADORdeFE
        Dim chavePRIVADAdoEMISSOR As String = chavePRIVADAdoCLIENTEdeFE

        Dim horaInicoC As String = Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Now.Date, Now.Hour, Now.Minute, Now.Second)

        'Periodo de emissao
        Dim dataInicio As DateTime = Now.Date.AddDays(-20)
        Dim dataFim As DateTime = Now.Date.AddDays(1)
        Dim tipoDocunentoFE As String = "FT"
        Dim anoFiscal As String = CStr(Now.Year)
        Dim pesguisarAPENASrascunho As String = "N"
        Dim localLamento As String = "SEDE"
        Dim uuid As String = CriptografiaGeral.GERAR_UUID_V4()
        ' The test-mode and diagnostic-mode flags from Navegacao are passed through with the
        ' credentials and the two private keys.
        Dim JsonrequisicaoConsultarFactura As String = FacturacaoElectronica.ConsultarFactura27.OBTER_ESTADO1(Navegacao.EstamosEmTeste, versaoDaApiDaFe, uuid,
        idDaRequisicao, nifDaEMPRESA, CInt(anoFiscal), tipoDocunentoFE, localLamento, pesguisarAPENASrascunho, caminho, user, senha, chavePRIVADAdoPROGRAMADOR, chavePRIVADAdoEMISSOR,
        Navegacao.EstamosEmModoDiagnostico)


        Dim requestCONSULTA As ConsultarFactura27

        ' InputBox only displays the JSON here, and its return value is discarded, so editing the
        ' text has no effect on the parsing below.
        InputBox("JSON DA REQUISICAO:", , JsonrequisicaoConsultarFactura)

        requestCONSULTA = New ConsultarFactura27
        ' Replaces the empty instance created on the line above with the object parsed from the
        ' JSON string.
        requestCONSULTA = ConsultarFactura27.CONVERTER_DE_JSON_PARA_OBJETO(JsonrequisicaoConsultarFactura)

        Dim resultadoErro As String
        ' An empty resultCode is treated as a failed request and its requestErrorList is shown in
        ' red. Codes "0", "1" and "2" fill the grid, and any other code falls to the final Else.
        If requestCONSULTA.resultCode = "" Then

            resultadoErro = ConsultarFacturaErro27.CONVERTER_LISTA_ERROS_EM_TEXTO27(requestCONSULTA.requestErrorList)
            detalhesRespostaServidor.Text = resultadoErro
            detalhesRespostaServidor.ForeColor = Color.Red

        ElseIf requestCONSULTA.resultCode = "0" Or requestCONSULTA.resultCode = "1" Or requestCONSULTA.resultCode = "2" Then

            Dim listaResultadoFiltro As New List(Of ConsultarFacturaDOCUMENTO27)

            listaResultadoFiltro = requestCONSULTA.documentStatusList
            ' Rows from an earlier query are removed before the new list is written.
            tabelaClientes.Rows.Clear()
            Dim num As Integer = 0

            For Each it As ConsultarFacturaDOCUMENTO27 In listaResultadoFiltro
                num = num + 1
                ' The row number is formatted with a length of 0, so 7 appears as "7" with no
                ' padding.
                Dim item As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(num, 0)
                Dim nrDocumento As String = it.documentNo
                Dim estado As String = it.documentStatus

                Dim estado2 As String = "Pendente"
                ' The "Pendente" default is always overwritten. "V" gives "Válida", and any other
                ' value, including an empty one, gives "Inválida".
                If estado = "V" Then
                    estado2 = "Válida"
                Else
                    estado2 = "Inválida"
                End If
                Dim observacao As String = "Sem observação"
                Dim idClientJalnevan As String = Venda.BUSCAR_CODIGO_VENDA_JALNEVAN_POR_VENDA_AGT(nrDocumento)

                Dim accao As String = "FINALIZAR"
                Dim resultadoPedido As String = "Sucesso"
                ' Only documents whose status is not "V" get their errorList as text, while valid
                ' ones keep "Sucesso".
                If it.documentStatus <> "V" Then
                    resultadoPedido = ConsultarFacturaErro27.CONVERTER_LISTA_ERROS_EM_TEXTO27(it.errorList)
                End If
                ' Columns are 0 item, 1 local sale code, 2 document number, 3 display status, 4
                ' observation, 5 action, 6 raw status and 7 result text. The handlers read cells
                ' by these indices.
                tabelaClientes.Rows.Add(item, idClientJalnevan, nrDocumento, estado2, observacao, accao, estado, resultadoPedido)

            Next
            tabelaClientes.ClearSelection()

        Else
            ' The message shows the raw JSON so the unexpected resultCode can be inspected.
            MessageBox.Show("Nenhum documento encontrado." & vbCrLf & "RESPOSTA JSON:" & vbCrLf & vbCrLf & JsonrequisicaoConsultarFactura)
            Dim Erro As String = "Não foi possível efectuar a solicitação."
            detalhesRespostaServidor.Text = Erro
            detalhesRespostaServidor.ForeColor = Color.Red
        End If

        PINTAR_TABELA_INSERCAO()

        tabelaClientes.ClearSelection()

    End Sub

    Private Sub FrmObterEstadoDaFT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TODAS_VENDAS()


    End Sub

    Private Sub tabelaClientes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellContentClick
        ' A header click reports RowIndex -1, which has no row to read.
        If e.RowIndex < 0 Then Exit Sub

        ' Column 5 holds the "FINALIZAR" action text.
        If e.ColumnIndex = 5 Then

            Dim CodVendaSygnata As String = tabelaClientes.Rows(e.RowIndex).Cells(1).Value.ToString
            ' estadoFT receives the display text ("Válida"/"Inválida"), while estadoFE at column 6
            ' receives the raw code.
            Dim estadoFT As String = tabelaClientes.Rows(e.RowIndex).Cells(3).Value.ToString 'busca estado

            Dim estadoFE As String = tabelaClientes.Rows(e.RowIndex).Cells(6).Value.ToString
            Dim nrDocumento As String = tabelaClientes.Rows(e.RowIndex).Cells(2).Value.ToString
            Dim resultadoSolicitacao As String = tabelaClientes.Rows(e.RowIndex).Cells(7).Value.ToString

            Dim confirmar As Boolean = Venda.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(CodVendaSygnata, nrDocumento, estadoFT, estadoFE, resultadoSolicitacao)
            If confirmar = True Then
                MessageBox.Show("O REGISTO DO DOCUMENTO ESTÁ A 100%")
                ' The form closes only after a successful update, so a failure leaves the grid
                ' open for another attempt.
                Me.Close()
            Else
                MessageBox.Show("Não foi possível actualizar os dados!")
            End If
        End If

    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        For Each Row As DataGridViewRow In tabelaClientes.Rows
            ' Ignorar a linha em branco que o DataGridView mantém para inserções
            If Row.IsNewRow Then Continue For

            Dim CodVendaSygnata As String = Row.Cells(1).Value.ToString
            Dim estadoFT As String = Row.Cells(3).Value.ToString
            Dim estadoFE As String = Row.Cells(6).Value.ToString
            Dim nrDocumento As String = Row.Cells(2).Value.ToString
            Dim resultadoSolicitacao As String = Row.Cells(7).Value.ToString
            Dim confirmar As Boolean = Venda.ACTUALIZAR_ESTADO_FE_SEM_PAYLOAD(CodVendaSygnata, nrDocumento, estadoFT, estadoFE, resultadoSolicitacao)

            ' A failed row is reported and the loop carries on, so the final message and Close run
            ' whatever the per-row results.
            If confirmar = False Then
                MessageBox.Show("Falha ao actualizar o documento: " & CodVendaSygnata)
            End If
        Next
        MessageBox.Show("Todos os registos foram processados.")
        Me.Close()

    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub
End Class
