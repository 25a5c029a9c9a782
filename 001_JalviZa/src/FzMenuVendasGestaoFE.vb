' Shows a form that lists sales documents with their electronic-invoice status and lets the user
' send, resend, correct and query each one against the AGT portal. LISTAR_TODAS_VENDAS fills
' tabelaVendas from the filter controls, PINTAR_TABELA_INSERCAO colours it, and
' AO_SELECCIONAR_UM_DOCUMENTO turns the action buttons on or off from the selected row's status
' code. Sending always goes through ENVIAR_FACTURA or an inline copy of its steps: build the JSON,
' post it, record the response, then open a status form or a details form. The grid is the state
' the handlers share: they all read cells by fixed position from the single selected row, so the
' column order used in LISTAR_TODAS_VENDAS must match every reader. After a dialog closes, the
' helpers that open it reload the grid so it shows the stored status.
Imports Bunifu.Framework.UI
Imports FacturacaoElectronica
Imports Torvalor.JalviZa
Imports Torvalor.UniversalForms
Imports ValteRix
Imports Newtonsoft.Json

Public Class FzMenuVendasGestaoFE

    Private Sub LISTAR_MICRO_CATEGORIAS()

        Dim lista As List(Of String) = New List(Of String)
        lista = UtilizadorLocal.LISTAR_TODOS_USERNAME(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        ' Clearing first keeps repeated calls from adding the same usernames twice.
        comboUsername.Items.Clear()
        comboUsername.Items.Add("Todos")
        For Each item As String In lista
            comboUsername.Items.Add(item)
        Next

    End Sub
    ''' <summary>
    ''' Colours each grid row after LISTAR_TODAS_VENDAS has filled it. It reads cells only by
    ''' position, so it depends on the column order used in the Rows.Add call there.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()

        'Pintar a tabela
        Dim CORTBVENDA As Integer = 11

        Dim transformar As DataGridViewCellStyle = New DataGridViewCellStyle()
        Dim quantas As Integer = tabelaVendas.Rows.Count


        For cont As Integer = 0 To quantas - 1
            Dim colorRequisicao As Color = Color.Black
            Dim colorTodas As Color = Color.Black
            Dim colorValores As Color = Color.Black
            ' Starts from the current background of column 0; only annulled rows change it,
            ' further down.
            Dim colorFundodoSelo As Color = tabelaVendas.Rows(cont).Cells(0).Style.BackColor
            ' Column 6 holds the "Normal" or "Anulado" title written by LISTAR_TODAS_VENDAS,
            ' whatever the variable name suggests.
            Dim CodigoFormaPagamento As String = tabelaVendas.Rows(cont).Cells(6).Value
            Dim Ehservico As String = tabelaVendas.Rows(cont).Cells(8).Value
            ' Column 9 holds the residual value and column 14 the unrounded net value. Both are
            ' converted implicitly from the cell contents, so numeric values are expected in those
            ' cells.
            Dim Valortotal As Double = tabelaVendas.Rows(cont).Cells(9).Value
            Dim CodigoTipoDeEstadoJalnevanFE As String = tabelaVendas.Rows(cont).Cells(10).Value
            Dim AgtReferenciaNaFE As String = tabelaVendas.Rows(cont).Cells(11).Value
            ' Column 12 is the submitted flag and column 13 the portal status code, the same code
            ' that chose the row's icon when the grid was filled.
            Dim AgtFoiEnviadoNaFE As Boolean = tabelaVendas.Rows(cont).Cells(12).Value
            Dim CodigoEstadoNaFEJalnevan As String = tabelaVendas.Rows(cont).Cells(13).Value
            Dim CodigoFormaPgamento As String = tabelaVendas.Rows(cont).Cells(6).Value
            Dim ValorLiquidoVenda As Double = tabelaVendas.Rows(cont).Cells(14).Value

            If AgtFoiEnviadoNaFE Then
                If CodigoEstadoNaFEJalnevan = "V" Then
                    colorRequisicao = Color.Blue
                ElseIf CodigoEstadoNaFEJalnevan = "I" Then
                    colorRequisicao = Color.Red
                ElseIf CodigoEstadoNaFEJalnevan = "P" Then
                    colorRequisicao = Color.Green
                Else
                    colorRequisicao = Color.Black
                End If
            Else
                colorRequisicao = Color.Black
            End If

            ' Compares residual with net value. Residual 500 and net 500 gives red, residual 200
            ' and net 500 gives green, and a residual of 0 or below gives blue. Only column 4, the
            ' formatted net value, takes this colour.
            If Valortotal > 0.0 Then
                If Valortotal = ValorLiquidoVenda Then
                    colorValores = Color.Red
                Else
                    colorValores = Color.Green
                End If
            Else
                colorValores = Color.Blue
            End If

            ' Columns 0 to 11 are first set to black. Column 11 is then overwritten with the
            ' status colour because the later assignment wins.
            tabelaVendas.Rows(cont).Cells(0).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(1).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(2).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(3).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(4).Style.ForeColor = colorValores
            tabelaVendas.Rows(cont).Cells(5).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(6).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(7).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(8).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(9).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(10).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(11).Style.ForeColor = colorTodas
            tabelaVendas.Rows(cont).Cells(CORTBVENDA).Style.ForeColor = colorRequisicao

            ' Left takes the first character of the column 6 title, so "Anulado" rows match and
            ' "Normal" rows do not.
            Dim ehberifica As Boolean = Microsoft.VisualBasic.Left(CodigoFormaPagamento, 1) = "A"
            If ehberifica Then
                ' Annulled rows get white text on a black background in column 6 only; the other
                ' cells keep the colours set above.
                colorTodas = Color.White
                colorFundodoSelo = Color.Black

                tabelaVendas.Rows(cont).Cells(6).Style.ForeColor = colorTodas
                tabelaVendas.Rows(cont).Cells(6).Style.BackColor = colorFundodoSelo
            End If

        Next
    End Sub
    ''' <summary>
    ''' Reloads the whole grid from the database using the filter controls, then repaints it. Nearly
    ''' every action calls this afterwards so that the grid shows the stored status after a send or
    ''' a query.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS()
        ' The lower bound is one year before the first date picker, not the picker value itself.
        ' With the Load default of yesterday, the first listing starts one year before yesterday.
        Dim datadefinida1 As String = textodata1.Value.AddYears(-1)
        Dim datadefinida2 As String = textoData2.Value
        Dim nomeOuNIfDoCliente As String = textoNomeOuNif.Text
        Dim username As String = comboUsername.Text
        Dim mostrarTudo As Boolean = selectorMostrarTudo.Checked

        Dim lista As List(Of VendaSoftware) = New List(Of VendaSoftware)
        lista = VendaSoftware.LISTAR_VENDAS(username, CDate(datadefinida1), CDate(datadefinida2), nomeOuNIfDoCliente, "FT", "FR", "FT", mostrarTudo)


        ' Clearing before adding keeps a reload from appending duplicate rows. Any selection on
        ' the old rows is lost.
        tabelaVendas.Rows.Clear()
        Dim positicao As Integer = 0

        For Each item In lista

            ' Running 1-based row number, passed with a length of 3 to build the text shown in
            ' column 0.
            positicao = positicao + 1
            Dim strnumero As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(positicao, 3)

            Dim id As String = item.CodigoVendaSige
            Dim idcliente As String = item.CodigoCliente

            Dim idvenda As String = item.CodigoVendaAGT
            Dim CodigoModuloDaActividade As String = item.CodigoModuloDaActividade
            Dim idvendacliente As String = item.CodigoCliente
            Dim codigoNIF As String = item.NifCliente
            Dim nomecliente As String = item.NomeCliente
            Dim data = CDate(item.DataHoraVenda)
            Dim idtipoVendaSIGE As String = item.CodigoTipoDocumento
            Dim AgtReferenciaNaFE As String = item.AgtCodigoRequisicaoNaFE
            Dim CodigoTipoDeEstadoJalnevanFE As String = item.AgtEstadoJalnevanFormatadoNaFE
            Dim valorresidual As String = item.ValorResidual
            Dim AgtFoiEnviadoNaFE As Boolean = item.AgtFoiSubmetidoNaFE
            Dim CodigoEstadoNaFEAGT As String = item.AgtEstadoAgtNaFE
            Dim CodigoEstadoNaFEJalnevan As String = item.AgtEstadoJalnevanNaFE
            Dim KilapiDado As String = item.CodigoKilapiDado
            Dim AgtReferenciaSubstituta As String = item.AgtCodigoReRequisicaoNaFE

            ' The net value passed through DEFINIR_PRECISAO_DECIMAL with 2 is only for display.
            ' The unrounded item.ValorLiquido goes into column 14, where the colour comparison
            ' reads it.
            Dim valortotal As Double = DEFINIR_PRECISAO_DECIMAL(item.ValorLiquido, 2)
            Dim devalortotal As String = COLOCAR_NO_FORMATO_CLIENTE(valortotal, False, "AOA", 4)

            Dim datan As String = CStr(data)
            Dim titulo As String = "Normal"
            ' Only state "A" gives "Anulado". Every other state, including an empty one, shows
            ' "Normal".
            If item.EstadoDoDocumento = "A" Then
                titulo = "Anulado"
            End If
            Dim codigoEstado As Integer = 0

            ' Maps the portal status code to an image index: P 0, V 1, I 2, E or R 3, empty or D
            ' 4, anything else 5. Example: code E picks image 3. ImagensESTADOAGT must therefore
            ' hold at least six images.
            If CodigoEstadoNaFEAGT = "P" Then
                codigoEstado = 0
            ElseIf CodigoEstadoNaFEAGT = "V" Then
                codigoEstado = 1
            ElseIf CodigoEstadoNaFEAGT = "I" Then
                codigoEstado = 2
            ElseIf CodigoEstadoNaFEAGT = "E" Or CodigoEstadoNaFEAGT = "R" Then
                codigoEstado = 3
            ElseIf CodigoEstadoNaFEAGT = "" Or CodigoEstadoNaFEAGT = "D" Then
                codigoEstado = 4
            Else
                codigoEstado = 5
            End If

            ' This column order is what the rest of the form relies on: 1 is the local sale code,
            ' 2 the portal sale code, 7 the client code, 8 the document type, 10 the request
            ' reference, 12 the submitted flag, 13 the portal status code and 14 the raw net
            ' value.
            tabelaVendas.Rows.Add(strnumero, id, idvenda, datan, devalortotal, nomecliente, titulo, idcliente, idtipoVendaSIGE,
                                  valorresidual, AgtReferenciaNaFE, CodigoTipoDeEstadoJalnevanFE, AgtFoiEnviadoNaFE, CodigoEstadoNaFEAGT, item.ValorLiquido, KilapiDado, CodigoEstadoNaFEJalnevan, AgtReferenciaSubstituta,
                                  Me.ImagensESTADOAGT.Images(codigoEstado))

        Next

        ' No row is left selected after a reload, so single-row actions show the selection message
        ' until the user clicks a row.
        tabelaVendas.ClearSelection()

        ' Painting must come after filling because it loops over the rows that now exist.
        PINTAR_TABELA_INSERCAO()

    End Sub
    ''' <summary>
    ''' Submits one document. It builds the JSON for a one-item list holding the portal sale code,
    ''' posts it with the stored endpoint and credentials, and records the response against the
    ''' sale. It then opens either the status form or the rejection details form.
    ''' </summary>
    Private Sub ENVIAR_FACTURA(IdVenda80 As String, IdVendaAGT80 As String, FoiNaFe50 As Boolean)
        ' Passed as False to both the JSON builder and the update call; the resend paths pass True
        ' in the same positions.
        Dim estamosemmodofacturacaoretroactiva80 As Boolean = False
        Dim caminhodoEnviodeFacturas As String = Navegacao.cyvatix.Caminho_RegistarFactura
        Dim Chaveprivada80 As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE
        Dim chavePublica80 As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE

        Dim Chaveprivada80DoCliente As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
        Dim chavePublica80DoCliente As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE
        Dim NifDaEmpresa80 As String = NifDaEmpresa
        Dim StringdeConexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
        Dim listadasVendas As List(Of String) = New List(Of String)

        ' Only the portal sale code goes into the list, so the JSON covers exactly one document
        ' even though the builder takes a list.
        listadasVendas.Add(IdVendaAGT80)

        Dim StringJson As String = ""


        ' The builder receives the test and diagnostic flags from shared state and both the
        ' developer and client private keys read above.
        StringJson = FicheiroFE.CRIAR_JSON_FICHEIRO1(Navegacao.EstamosEmTeste, StringdeConexao, NifDaEmpresa80, listadasVendas, Chaveprivada80, Chaveprivada80DoCliente, estamosemmodofacturacaoretroactiva80, EstamosEmModoDiagnostico)

        If EstamosEmDebug Then
        End If
        Dim Msg As String = ""
        Dim StringfromResposeEnvio As String = SolicitarSerie.ENVIAR_FACTURAS_NA_AGT(StringJson, caminhodoEnviodeFacturas, Navegacao.cyvatix.User80, Navegacao.cyvatix.Senha80)

        If EstamosEmDebug Then
        End If
        ' The returned text decides the outcome. On acceptance it is passed on as the request
        ' reference; otherwise it is handed to the details form.
        Dim jsonError As String = VendasAGT.ACTUALIZAR_REQUISICAO_COM_JSON28(IdVenda80, IdVendaAGT80, StringfromResposeEnvio, estamosemmodofacturacaoretroactiva80)

        ' Acceptance rule: longer than 8 characters and not VAZIO in any letter case. Example: a
        ' 36-character reference opens the status form, while a 4-character result takes the
        ' rejection path. And evaluates both operands, so jsonError is expected to be non-null
        ' here.
        If jsonError.Length > 8 And jsonError.ToUpper <> "VAZIO" Then
            SOLICITAR_ESTADO_UM(IdVenda80, IdVendaAGT80, jsonError)
        Else
            ' On rejection the user sees a warning first and then the details form. Either
            ' follow-up form reloads the grid when it closes.
            Dim titulo As String = "Documento foi rejeitado no portal!" & vbCrLf & "Vamos corrigir o problema e tentar novamente!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            VER_DETALHES_DO_ESTADO_DO_DOCUMENTO(IdVenda80, jsonError)
        End If
    End Sub
    ''' <summary>
    ''' Sends, one by one through ENVIAR_FACTURA, every document that has not gone to the portal.
    ''' </summary>
    Private Sub ENVIAR_FACTURAS()
        ' Each matching document opens a modal dialog (the status form, or a warning plus the
        ' details form) before the next one is sent. Each of those forms also reloads the grid, so
        ' a batch of N documents needs N dialogs closed.
        For Each Venda In VendaSoftwareEnvio.LISTAR_VENDAS_PARA_REENVIO().Where(Function(V) V.AccaoNecessaaria = "ENVIAR")
            ENVIAR_FACTURA(Venda.CodigoVendaSige, Venda.CodigoVendaAGT, False)
        Next
        ' Final reload after the batch. It also runs when nothing matched, and then only refreshes
        ' the grid.
        Call LISTAR_TODAS_VENDAS()
    End Sub
    ''' <summary>
    ''' Resends the selected document only when it was submitted and its status is I. Approved (V),
    ''' pending (P) and unknown states only get a message. ReenviarDocumentoToolStripMenuItem_Click
    ''' repeats this body inline, so a change here must be made there too.
    ''' </summary>
    Private Sub REENVIAR_FACTURA()
        If tabelaVendas.SelectedRows.Count = 1 Then

            ' True marks the resend in both the JSON builder and the update call, where
            ' ENVIAR_FACTURA passes False.
            Dim foinaFe81 As Boolean = True
            Dim IdVenda80 As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim IdVendaAGT80 As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            ' Column 12 is the submitted flag. Unsubmitted rows are told to use the Enviar option
            ' instead.
            Dim FoiEnviado As Boolean = tabelaVendas.SelectedRows(0).Cells(12).Value

            'Aqui só vamos reeviar as facturas que já foram enviadas para a aGT
            If FoiEnviado Then
                Dim CodigoEstadoaFE As String = tabelaVendas.SelectedRows(0).Cells(13).Value
                If CodigoEstadoaFE = "I" Then
                    Dim caminhodoEnviodeFacturas As String = Navegacao.cyvatix.Caminho_RegistarFactura
                    Dim Chaveprivada80 As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE
                    Dim chavePublica80 As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE

                    Dim Chaveprivada80DoCliente As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
                    Dim chavePublica80DoCliente As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE

                    Dim NifDaEmpresa80 As String = NifDaEmpresa
                    Dim IdChaveDoClientedFE As Integer = 1
                    Dim StringdeConexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
                    Dim listadasVendas As List(Of String) = New List(Of String)

                    listadasVendas.Add(IdVendaAGT80)

                    Dim StringJson As String = ""


                    StringJson = FicheiroFE.CRIAR_JSON_FICHEIRO1(Navegacao.EstamosEmTeste, StringdeConexao, NifDaEmpresa80, listadasVendas, Chaveprivada80, Chaveprivada80DoCliente, foinaFe81, EstamosEmModoDiagnostico)

                    Dim StringfromResposeEnvio As String = SolicitarSerie.ENVIAR_FACTURAS_NA_AGT(StringJson, caminhodoEnviodeFacturas, Navegacao.cyvatix.User80, Navegacao.cyvatix.Senha80)
                    Dim jsonError As String = VendasAGT.ACTUALIZAR_REQUISICAO_COM_JSON28(IdVenda80, IdVendaAGT80, StringfromResposeEnvio, foinaFe81)

                    ' Same acceptance rule as ENVIAR_FACTURA: more than 8 characters and not
                    ' VAZIO.
                    If jsonError.Length > 8 And jsonError.ToUpper <> "VAZIO" Then
                        SOLICITAR_ESTADO_UM(IdVenda80, IdVendaAGT80, jsonError)
                    Else
                        Dim titulo As String = "Documento foi rejeitado no portal!" & vbCrLf & "Vamos corrigir o problema e tentar novamente!"
                        MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        VER_DETALHES_DO_ESTADO_DO_DOCUMENTO(IdVenda80, jsonError)
                    End If
                    ' Reloads after either outcome, even though the follow-up form has already
                    ' reloaded the grid once when it closed.
                    Call LISTAR_TODAS_VENDAS()


                ElseIf CodigoEstadoaFE = "V" Then
                    Dim titulo As String = "Este documento já foi aprovado pela AGT." & vbCrLf
                    Dim msg As String = vbCrLf & vbCrLf & "Está encerrado."
                    Dim msGF As String = titulo + msg
                    MessageBox.Show(msGF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                ElseIf CodigoEstadoaFE = "P" Then
                    Dim titulo As String = "Esta factura foi enviada para a AGT!" & vbCrLf
                    Dim msg As String = vbCrLf & vbCrLf & "Ainda não foi respondida! Aguarde pela resposta."
                    Dim msGF As String = titulo + msg
                    MessageBox.Show(msGF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Dim titulo As String = "Este documento foi enviado, mas com estado desconhecido." & vbCrLf
                    Dim msg As String = vbCrLf & vbCrLf & "Contacte o desenvolvedor."
                    Dim msGF As String = titulo + msg
                    MessageBox.Show(msGF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Dim titulo As String = "Este documento não foi enviado ainda!" & vbCrLf & "Esta opção é reservada à documentos já enviados, mas rejeitados (inválidos)"
                Dim msg As String = vbCrLf & vbCrLf & "Portanto, opete pela opção <<Enviar>>"
                Dim GF As String = titulo + msg
                MessageBox.Show(GF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Opens FrmObterEstadoDaFT for the selected row, passing its sale code and request reference
    ''' through the form's footer labels, then reloads the grid after the dialog closes.
    ''' </summary>
    Private Sub SOLICITAR_ESTADO_muitos()

        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim codigoVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigosubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value
            Dim form As FrmObterEstadoDaFT = New FrmObterEstadoDaFT()

            form.rodapeCodigovenda.Text = codigoVenda
            form.rodapeCodigoRequisicao.Text = codigosubmissao
            form.ShowDialog()
            Call LISTAR_TODAS_VENDAS()
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Opens the full submission form with the local sale code, portal sale code and request
    ''' reference in its footer labels. ShowDialog blocks until the form closes; the grid is then
    ''' reloaded so its status matches whatever the form stored.
    ''' </summary>
    Private Sub SOLICITAR_ESTADO_UM(CodigoVenda80 As String, CodigoVendaagt80 As String, CodigorEQUISICAO80 As String)

        Dim form As FrmMonoEnvioCompleto = New FrmMonoEnvioCompleto()
        form.rodapeCodigovendaSIGE.Text = CodigoVenda80
        form.rodapeCodigovendaAGT.Text = CodigoVendaagt80
        form.rodapeCodigoRequisicao.Text = CodigorEQUISICAO80

        form.ShowDialog()
        Call LISTAR_TODAS_VENDAS()

    End Sub
    ''' <summary>
    ''' Opens the status details form for a sale and reference, then reloads. ENVIAR_FACTURA calls
    ''' it with the rejected response text as the reference.
    ''' </summary>
    Private Sub VER_DETALHES_DO_ESTADO_DO_DOCUMENTO(CodigoVenda80 As String, CodigorEQUISICAO80 As String)

        Dim form As FrmDetalheDoEstado = New FrmDetalheDoEstado()
        form.rodapeCodigovenda.Text = CodigoVenda80
        form.rodapeCodigoRequisicao.Text = CodigorEQUISICAO80

        form.ShowDialog()
        Call LISTAR_TODAS_VENDAS()

    End Sub
    ''' <summary>
    ''' Same flow as VER_DETALHES_DO_ESTADO_DO_DOCUMENTO, but opens the payload form.
    ''' </summary>
    Private Sub VER_PAYLOAD_DO_ESTADO_DO_DOCUMENTO(CodigoVenda80 As String, CodigorEQUISICAO80 As String)

        Dim form As FrmDetalheDoEstadoPayload = New FrmDetalheDoEstadoPayload()
        form.rodapeCodigovenda.Text = CodigoVenda80
        form.rodapeCodigoRequisicao.Text = CodigorEQUISICAO80

        form.ShowDialog()
        Call LISTAR_TODAS_VENDAS()
    End Sub
    Private Sub AO_SELECCIONAR_UM_DOCUMENTO()

        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim IdVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim IdVendaAGT As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim idVendaFE As String = tabelaVendas.SelectedRows(0).Cells(8).Value
            Dim referenciaDaSubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value
            Dim FoiEnviado As Boolean = tabelaVendas.SelectedRows(0).Cells(12).Value
            Dim CodigoEstadoaFE As String = tabelaVendas.SelectedRows(0).Cells(13).Value

            If CodigoEstadoaFE = "V" Then
                Me.botaoCorrigir.Enabled = False
                Me.botaoEnviar.Enabled = False
                Me.botaoReenviar.Enabled = False
                Me.botaoSolicitarEstado.Enabled = False
                Me.botaoVerDetalhes.Enabled = False

            ElseIf CodigoEstadoaFE = "I" Then
                Me.botaoCorrigir.Enabled = True
                Me.botaoEnviar.Enabled = False
                Me.botaoReenviar.Enabled = True
                Me.botaoSolicitarEstado.Enabled = False
                Me.botaoVerDetalhes.Enabled = True

            ElseIf CodigoEstadoaFE = "E" Or CodigoEstadoaFE = "R" Then
                Me.botaoEnviar.Enabled = True
                Me.botaoCorrigir.Enabled = True
                Me.botaoReenviar.Enabled = False
                Me.botaoSolicitarEstado.Enabled = False
                Me.botaoVerDetalhes.Enabled = True

            ElseIf CodigoEstadoaFE = "" Or CodigoEstadoaFE = "D" Then
                Me.botaoEnviar.Enabled = True
                Me.botaoCorrigir.Enabled = True
                Me.botaoReenviar.Enabled = False
                Me.botaoSolicitarEstado.Enabled = True
                Me.botaoVerDetalhes.Enabled = True

            ElseIf CodigoEstadoaFE = "P" Then
                ' For P, a status request is offered only if the row was submitted and
                ' Validar.REQUEST_ID accepts the reference in column 10. Otherwise sending stays
                ' available so the document can go out again.
                Dim ehrequestId As Boolean = Validar.REQUEST_ID(referenciaDaSubmissao)
                Me.botaoCorrigir.Enabled = False
                If FoiEnviado = True And ehrequestId = True Then
                    Me.botaoEnviar.Enabled = False
                    Me.botaoReenviar.Enabled = False
                    Me.botaoSolicitarEstado.Enabled = True
                    Me.botaoVerDetalhes.Enabled = True

                Else
                    Me.botaoEnviar.Enabled = True
                    Me.botaoReenviar.Enabled = False
                    Me.botaoSolicitarEstado.Enabled = False
                    Me.botaoVerDetalhes.Enabled = True
                End If

            Else

                ' An unknown code only shows a message; the buttons keep whatever state the
                ' previously selected row left.
                Dim titulo As String = "Este documento não foi concluído!"
                MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Sets the defaults before the first load: the first date becomes yesterday and the user combo
    ''' the logged-in user. It then fills the combo and the grid.
    ''' </summary>
    Private Sub FzMenuVendasGestaoFE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        textodata1.Value = Now.Date.AddDays(-1)
        comboUsername.Text = UsernameLogado

        LISTAR_MICRO_CATEGORIAS()
        LISTAR_TODAS_VENDAS()
        ' Only the ADMIN account, matched in any letter case through UCase, can change the user
        ' filter; for anyone else the combo is disabled after the first load.
        comboUsername.Enabled = (UCase(Navegacao.UsernameLogado) = "ADMIN")
    End Sub

    ''' <summary>
    ''' Sends the selected document through ENVIAR_FACTURA and reloads again, after the follow-up
    ''' form has already reloaded once.
    ''' </summary>
    Private Sub botaoEnviar_Click(sender As Object, e As EventArgs) Handles botaoEnviar.Click

        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim IdVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim IdVendaAGT As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim foinaFe81 As Boolean = tabelaVendas.SelectedRows(0).Cells(12).Value

            ENVIAR_FACTURA(IdVenda, IdVendaAGT, foinaFe81)
            Call LISTAR_TODAS_VENDAS()
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub botaoReenviar_Click(sender As Object, e As EventArgs) Handles botaoReenviar.Click
        REENVIAR_FACTURA()
    End Sub
    Private Sub botaoSolicitarEstado_Click(sender As Object, e As EventArgs) Handles botaoSolicitarEstado.Click
        SOLICITAR_ESTADO_DESTE_DOCUMENTO()
    End Sub
    Private Sub SolicitarEstadoDesteDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarEstadoDesteDocumentoToolStripMenuItem.Click
        SOLICITAR_ESTADO_DESTE_DOCUMENTO()
    End Sub
    ''' <summary>
    ''' Runs the same send steps as botaoEnviar_Click on the selected row.
    ''' </summary>
    Private Sub botaoNotaDeCredito2_Click(sender As Object, e As EventArgs) Handles botaoNotaDeCredito2.Click
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim IdVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim IdVendaAGT As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim foinaFe81 As Boolean = tabelaVendas.SelectedRows(0).Cells(12).Value


            ENVIAR_FACTURA(IdVenda, IdVendaAGT, foinaFe81)
            Call LISTAR_TODAS_VENDAS()
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    Private Sub ReenviarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReenviarToolStripMenuItem.Click
        REENVIAR_FACTURA()
    End Sub
    Private Sub botaorecarregar_Click(sender As Object, e As EventArgs) Handles botaorecarregar.Click

        Call LISTAR_TODAS_VENDAS()

    End Sub
    Private Sub botaoPesquisar_Click(sender As Object, e As EventArgs) Handles botaoPesquisar.Click
        Call LISTAR_TODAS_VENDAS()
    End Sub
    ''' <summary>
    ''' A double-click opens the details form for the selected row's sale code and request reference
    ''' (column 10).
    ''' </summary>
    Private Sub tabelaVendas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaVendas.CellDoubleClick
        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim codigoVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigosubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value
            VER_DETALHES_DO_ESTADO_DO_DOCUMENTO(codigoVenda, codigosubmissao)
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Only documents with status E or R are rebuilt. RecriarTUDO must return True before the
    ''' document is sent again at once. The Corrigir button is also enabled for I, empty and D
    ''' states, but this method answers those with the no-errors message.
    ''' </summary>
    Private Sub CORRIGIR_DOCUMENTO()
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim CODIGOVENDASIGE As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim CODIGOVENDAAGT As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            ' Column 7 holds the client code and column 8 the document type, as added in
            ' LISTAR_TODAS_VENDAS. They are passed in these positions whatever the variable names
            ' say.
            Dim ConvertidoADinheiro As String = tabelaVendas.SelectedRows(0).Cells(7).Value
            Dim Data As String = tabelaVendas.SelectedRows(0).Cells(8).Value
            Dim StringConexao = Navegacao.BUSCAR_STRING_DE_CONEXAO
            Dim CodigoEstadoaFE As String = tabelaVendas.SelectedRows(0).Cells(13).Value

            If CodigoEstadoaFE = "E" Or CodigoEstadoaFE = "R" Then

                Dim foiefectuadaPorCorrecao As Boolean = CorrecaoFe.RecriarTUDO(StringConexao, ConvertidoADinheiro, CODIGOVENDASIGE, CODIGOVENDAAGT, Data)

                If foiefectuadaPorCorrecao Then
                    ' The flag comes from the grid, which has not been reloaded since the rebuild,
                    ' so it still holds the value from before the correction.
                    Dim foinaFe81 As Boolean = tabelaVendas.SelectedRows(0).Cells(12).Value
                    ENVIAR_FACTURA(CODIGOVENDASIGE, CODIGOVENDAAGT, foinaFe81)
                    Call LISTAR_TODAS_VENDAS()

                Else
                    Dim titulo As String = "Não foi possível corrigir o documento!"
                    MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Else
                Dim titulo As String = "Este documento não contém erros!"
                MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub CorrigirDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CorrigirDocumentoToolStripMenuItem.Click
        CORRIGIR_DOCUMENTO()
    End Sub
    ''' <summary>
    ''' Shared by the Ver Detalhes button and its menu item: opens the details form for the selected
    ''' row's sale code and reference.
    ''' </summary>
    Private Sub VER_DETALHES_DE_UM_DOCUMENTO_NA_AGT()
        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim codigoVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigosubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value
            VER_DETALHES_DO_ESTADO_DO_DOCUMENTO(codigoVenda, codigosubmissao)
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Opens the payload form for the selected row's sale code and reference.
    ''' </summary>
    Private Sub VER_PAYLOAD_DE_UM_DOCUMENTO_NA_AGT()
        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim codigoVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigosubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value
            VER_PAYLOAD_DO_ESTADO_DO_DOCUMENTO(codigoVenda, codigosubmissao)
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Button state is recalculated on every cell click, from SelectedRows rather than from the
    ''' clicked cell's index.
    ''' </summary>
    Private Sub tabelaVendas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaVendas.CellClick
        AO_SELECCIONAR_UM_DOCUMENTO()
    End Sub
    ''' <summary>
    ''' Opens FrmEnviaDocumentoNaFE only when the count of unsent documents is above zero. With zero
    ''' nothing happens and no message appears; the grid is not reloaded afterwards either way.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim listadeFacturas As List(Of VendaSoftware) = New List(Of VendaSoftware)
        Dim totaldefacturasesperar As Integer = VendaSoftwareEnvio.QUANTAS_FACTURAS_NAO_FORAM_ENVIADAS

        If (totaldefacturasesperar > 0) Then

            Dim frm As FrmEnviaDocumentoNaFE = New FrmEnviaDocumentoNaFE()
            frm.ShowDialog()

        End If
    End Sub
    ''' <summary>
    ''' Checks the reference before querying. More than 8 characters counts as a real submission,
    ''' the same threshold ENVIAR_FACTURA uses. Anything shorter means the document never reached
    ''' the portal, and the user is told so.
    ''' </summary>
    Private Sub SOLICITAR_ESTADO_DESTE_DOCUMENTO()

        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim codigoVenda As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim codigoVendaagt As String = tabelaVendas.SelectedRows(0).Cells(2).Value

            Dim codigosubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value
            Dim nivelnumerosuperior As Boolean = codigosubmissao.Length > 8
            If nivelnumerosuperior Then
                SOLICITAR_ESTADO_UM(codigoVenda, codigoVendaagt, codigosubmissao)

            Else
                Dim titulo As String = "ESTA FACTURA NÃO PODE SER CONSULTADA NO PORTAL!"
                Dim msg As String = "Porque ela não foi enviada no portal."
                Dim conteudoF As String = titulo & vbCrLf & msg
                MessageBox.Show(conteudoF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarEstadoDeMúltiplosDocumentosToolStripMenuItem.Click
        SOLICITAR_ESTADO_muitos()
    End Sub
    Private Sub EnviarTodosDocumentosPendentesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarTodosDocumentosPendentesToolStripMenuItem.Click
        ENVIAR_FACTURAS()
    End Sub
    Private Sub botaoVerDetalhes_Click(sender As Object, e As EventArgs) Handles botaoVerDetalhes.Click
        VER_DETALHES_DE_UM_DOCUMENTO_NA_AGT()
    End Sub
    Private Sub VerDetalhesDesteDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerDetalhesDesteDocumentoToolStripMenuItem.Click
        VER_DETALHES_DE_UM_DOCUMENTO_NA_AGT()
    End Sub
    Private Sub botaoCorrigir_Click(sender As Object, e As EventArgs) Handles botaoCorrigir.Click
        CORRIGIR_DOCUMENTO()
    End Sub
    ''' <summary>
    ''' Passes the selected row's request reference to LocalEnvio.LISTAR_TODAS_VENDAS and reports
    ''' its Boolean result in a plain message box; the grid is not reloaded.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If tabelaVendas.SelectedRows.Count = 1 Then
            Dim CODIGOVENDASIGE As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim CODIGOVENDAAGT As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim codigosubmissao As String = tabelaVendas.SelectedRows(0).Cells(10).Value

            Dim ficou As Boolean = LocalEnvio.LISTAR_TODAS_VENDAS(codigosubmissao)
            If ficou Then
                MessageBox.Show("SUCESSO!")
            Else
                MessageBox.Show("FALHA!")
            End If

        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    ''' <summary>
    ''' Opens the help form that explains the status codes and colours, as a modal dialog.
    ''' </summary>
    Private Sub botaoAjuda_Click(sender As Object, e As EventArgs) Handles botaoAjuda.Click
        Dim novo As New FrmInstrutivoEstadoFE
        novo.ShowDialog()
    End Sub
    Private Sub botaoVisualizarPayloadCompleto_Click(sender As Object, e As EventArgs) Handles botaoVisualizarPayloadCompleto.Click
        VER_PAYLOAD_DE_UM_DOCUMENTO_NA_AGT()
    End Sub
    ''' <summary>
    ''' Reloads on every toggle because the switch is part of the query filter.
    ''' </summary>
    Private Sub selectorMostrarTudo_CheckedChanged(sender As Object, e As EventArgs) Handles selectorMostrarTudo.CheckedChanged
        LISTAR_TODAS_VENDAS()
    End Sub
    ''' <summary>
    ''' Inline copy of REENVIAR_FACTURA with the same checks, the same True flag and the same
    ''' follow-up forms; keep both in step when changing either.
    ''' </summary>
    Private Sub ReenviarDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReenviarDocumentoToolStripMenuItem.Click
        If tabelaVendas.SelectedRows.Count = 1 Then

            Dim foinaFe81 As Boolean = True
            Dim IdVenda80 As String = tabelaVendas.SelectedRows(0).Cells(1).Value
            Dim IdVendaAGT80 As String = tabelaVendas.SelectedRows(0).Cells(2).Value
            Dim FoiEnviado As Boolean = tabelaVendas.SelectedRows(0).Cells(12).Value

            'Aqui só vamos reeviar as facturas que já foram enviadas para a aGT
            If FoiEnviado Then
                Dim CodigoEstadoaFE As String = tabelaVendas.SelectedRows(0).Cells(13).Value
                If CodigoEstadoaFE = "I" Then
                    Dim caminhodoEnviodeFacturas As String = Navegacao.cyvatix.Caminho_RegistarFactura
                    Dim Chaveprivada80 As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE
                    Dim chavePublica80 As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE

                    Dim Chaveprivada80DoCliente As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE
                    Dim chavePublica80DoCliente As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE

                    Dim NifDaEmpresa80 As String = NifDaEmpresa
                    Dim IdChaveDoClientedFE As Integer = 1
                    Dim StringdeConexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO
                    Dim listadasVendas As List(Of String) = New List(Of String)

                    listadasVendas.Add(IdVendaAGT80)

                    Dim StringJson As String = ""


                    StringJson = FicheiroFE.CRIAR_JSON_FICHEIRO1(Navegacao.EstamosEmTeste, StringdeConexao, NifDaEmpresa80, listadasVendas, Chaveprivada80, Chaveprivada80DoCliente, foinaFe81, EstamosEmModoDiagnostico)

                    Dim StringfromResposeEnvio As String = SolicitarSerie.ENVIAR_FACTURAS_NA_AGT(StringJson, caminhodoEnviodeFacturas, Navegacao.cyvatix.User80, Navegacao.cyvatix.Senha80)
                    Dim jsonError As String = VendasAGT.ACTUALIZAR_REQUISICAO_COM_JSON28(IdVenda80, IdVendaAGT80, StringfromResposeEnvio, foinaFe81)

                    ' Same acceptance rule as ENVIAR_FACTURA: more than 8 characters and not
                    ' VAZIO.
                    If jsonError.Length > 8 And jsonError.ToUpper <> "VAZIO" Then
                        SOLICITAR_ESTADO_UM(IdVenda80, IdVendaAGT80, jsonError)
                    Else
                        Dim titulo As String = "Documento foi rejeitado no portal!" & vbCrLf & "Vamos corrigir o problema e tentar novamente!"
                        MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        VER_DETALHES_DO_ESTADO_DO_DOCUMENTO(IdVenda80, jsonError)
                    End If
                    Call LISTAR_TODAS_VENDAS()


                ElseIf CodigoEstadoaFE = "V" Then
                    Dim titulo As String = "Este documento já foi aprovado pela AGT." & vbCrLf
                    Dim msg As String = vbCrLf & vbCrLf & "Está encerrado."
                    Dim msGF As String = titulo + msg
                    MessageBox.Show(msGF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                ElseIf CodigoEstadoaFE = "P" Then
                    Dim titulo As String = "Esta factura foi enviada para a AGT!" & vbCrLf
                    Dim msg As String = vbCrLf & vbCrLf & "Ainda não foi respondida! Aguarde pela resposta."
                    Dim msGF As String = titulo + msg
                    MessageBox.Show(msGF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Dim titulo As String = "Este documento foi enviado, mas com estado desconhecido." & vbCrLf
                    Dim msg As String = vbCrLf & vbCrLf & "Contacte o desenvolvedor."
                    Dim msGF As String = titulo + msg
                    MessageBox.Show(msGF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                Dim titulo As String = "Este documento não foi enviado ainda!" & vbCrLf & "Esta opção é reservada à documentos já enviados, mas rejeitados (inválidos)"
                Dim msg As String = vbCrLf & vbCrLf & "Portanto, opete pela opção <<Enviar>>"
                Dim GF As String = titulo + msg
                MessageBox.Show(GF, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim titulo As String = "Por favor seleccione um documento!"
            MessageBox.Show(titulo, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
