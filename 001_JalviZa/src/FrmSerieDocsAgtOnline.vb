''' <summary>
''' Lists the document series that the online listing service returns for the chosen document type,
''' year and contingency mode, and lets the user record one of them locally. On load and on either
''' reload button, LISTAR_TODAS_VENDAS gathers keys, credentials, NifDaEmpresa and a timestamp,
''' calls the listing service, parses the JSON reply and refills tabelaClientes with one row per
''' series, marking whether each is already in the local database. PINTAR_TABELA_INSERCAO then
''' colours every row by that mark. Clicking column 7 of a row not yet in use passes its type,
''' series and nature to Serie.ADICIONAR33 and closes the form on success. The document type filter
''' travels through rodapeCodigoTipoDocumento, which the type combo writes and the listing reads.
''' </summary>
Public Class FrmSerieDocsAgtOnline
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim TAMANHO_DA_TABELA As Integer = 11

        Dim ESTILO_DA_TABELA As DataGridViewCellStyle = New DataGridViewCellStyle()

        ' Runs after the table is refilled, so it depends on column 6 already holding "SIM" or
        ' "NÃO" for every row.
        Dim TOTAL_DE_LINHAS As Integer = Me.tabelaClientes.Rows.Count
        For Y As Integer = 0 To TOTAL_DE_LINHAS - 1
            Dim CORRENTE As Color = Color.Black
            Dim VERMELHO As Color = Color.Black
            Dim CINZENTO_BASE As Color = Color.Black
            Dim CINZENTO As Color = Me.tabelaClientes.Rows(Y).Cells(0).Style.BackColor

            Dim POSICAO_ACTION As String = Me.tabelaClientes.Rows(Y).Cells(6).Value
            ' Series already stored locally stay black and series not yet stored turn green, so
            ' the ones that can still be recorded stand out.
            If POSICAO_ACTION = "SIM" Then
                CORRENTE = Color.Black
            Else
                CORRENTE = Color.Green
            End If

            Me.tabelaClientes.Rows(Y).Cells(0).Style.ForeColor = CORRENTE 'NUMERO
            Me.tabelaClientes.Rows(Y).Cells(1).Style.ForeColor = CORRENTE   'ID
            Me.tabelaClientes.Rows(Y).Cells(2).Style.ForeColor = CORRENTE 'TIPO DE DOCUMENTO
            Me.tabelaClientes.Rows(Y).Cells(3).Style.ForeColor = CORRENTE 'SERIE A UTILIZAR NORMAL
            Me.tabelaClientes.Rows(Y).Cells(4).Style.ForeColor = CORRENTE 'SERIE A UTILIZAR CONTINGENCIA
            Me.tabelaClientes.Rows(Y).Cells(5).Style.ForeColor = CORRENTE 'NATUREZA
            ' Columns 6 and 7 take VERMELHO, which is left as Color.Black, so they stay black
            ' whatever the row state.
            Me.tabelaClientes.Rows(Y).Cells(6).Style.ForeColor = VERMELHO 'ESTA SERIE ESTA A SER USADA?

            Me.tabelaClientes.Rows(Y).Cells(7).Style.ForeColor = VERMELHO
        Next
    End Sub
    Private Sub LISTAR_TODAS_VENDAS()
        '====================================
        'DECLARACAO DE VARIAVEIS
        Dim IDENTIFICACAO_DO_REQUERIMENTO As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_PROGRAMADOR_FE()
        Dim ChavePublicaPemDoProgramador As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_PROGRAMADOR_FE()
        Dim CHAVE_PRIVADA_PEM_DO_CLIENTE As String = MinhasChaves.BUSCALR_CHAVE_PRIVADA_PEM_DO_CLIENTE_FE()
        Dim CHAVE_PUBLICA_PEM_DO_CLIENTE As String = MinhasChaves.BUSCALR_CHAVE_PUBLICA_PEM_DO_CLIENTE_FE()

        'URL
        Dim CaminhoListagemAgt As String = Navegacao.cyvatix.Caminho_ListarSeries

        Dim User_Utilizador_Nome As String = Navegacao.cyvatix.User80
        Dim User_Utilizador_Senha As String = Navegacao.cyvatix.Senha80

        Dim NifAfetado As String = NifDaEmpresa

        ' The value returned by the programmer private-key lookup is what goes to the service as
        ' the software key.
        Dim ChavePrivadaPemSoftware As String = IDENTIFICACAO_DO_REQUERIMENTO
        Dim ChavePrivadaPemDoCliente_Cliente As String = CHAVE_PRIVADA_PEM_DO_CLIENTE
        ' Built from the current date, hour, minute and second, with no time zone part.
        Dim timeStamp As String = Torvalor.Converter.COLOCATR_ESTA_DATA_EM_TEMPO_COMPLETO_FE_sem_TIME_ZONE(Now.Date, Now.Hour, Now.Minute, Now.Second)

        ' Filters come from the footer code set by comboTipoDocumento_SelectedIndexChanged, the
        ' year combo and the first two characters of the contingency combo; the location is fixed
        ' to "SEDE".
        Dim CODIGO_ENCURTADO22 As String = rodapeCodigoTipoDocumento.Text
        Dim Ano22 As String = comboAno.Text
        Dim TipoContingencia As String = Strings.Left(comboContingencia.Text, 2)
        Dim SerieLocal As String = "SEDE"

        Dim NOVA_STRING As String = FacturacaoElectronica.SerieListagem27.LISTAR_SERIES_DESTE_TIPO_DE_DOCUMENTO1(NifAfetado,
                                                                                           timeStamp,
                                                                                           Ano22,
                                                                                           CODIGO_ENCURTADO22,
                                                                                           SerieLocal,
                                                                                           ChavePrivadaPemSoftware,
                                                                                           ChavePrivadaPemDoCliente_Cliente,
                                                                                           TipoContingencia,
                                                                                           CaminhoListagemAgt,
                                                                                           User_Utilizador_Nome,
                                                                                           User_Utilizador_Senha,
                                                                                           EstamosEmTeste,
                                                                                           EstamosEmModoDiagnostico)

        ' Shows the raw reply text in an input box before parsing, and the listing waits until
        ' that box is closed.
        InputBox("", "", NOVA_STRING)

        Dim objeto_serie_list As New FacturacaoElectronica.SerieListagem27


        ' The JSON reply becomes a SerieListagem27, and only its seriesInfo list is used to fill
        ' the table.
        objeto_serie_list = FacturacaoElectronica.SerieListagem27.CONVERTER_DE_JSON_PARA_OBJETO(NOVA_STRING)

        Dim BRUTA_LISTE_STREAM As New List(Of FacturacaoElectronica.SerieInfoAGT)

        BRUTA_LISTE_STREAM = objeto_serie_list.seriesInfo


        'CLASSE BASE DE DOCUMENTOS
        Dim objeto_series_locais As New SerieDeDocumento(BUSCAR_STRING_DE_CONEXAO())

        'INSERIR AS SERIES LISTADAS NA TABELA
        Me.tabelaClientes.Rows.Clear()
        ' Counts rows as they are added, so the first series is number 1, formatted to a length of
        ' 3 for column 0.
        Dim CONTADOR As Integer = 0

        For Each item_da_no In BRUTA_LISTE_STREAM
            CONTADOR = CONTADOR + 1
            Dim NUMERO_FICHA = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(CONTADOR, 3)
            Dim CodigoTipoDocumentoAGT = item_da_no.documentType
            Dim SERIE_NORMAL = item_da_no.seriesCode
            ' Both the normal and the contingency column start from the same seriesCode; the
            ' contingency copy is only changed when it reads "VAZIO".
            Dim SERIE_CONTINGENCIA = item_da_no.seriesCode

            Dim NOME_DO_TIPO_DOCUMENTO = TipoDeDocumento.BUSCAR_NOME_DO_TIPO_DE_DOCUMENTO(CodigoTipoDocumentoAGT)
            Dim TIPO_DE_SERIE = item_da_no.seriesCode
            Dim numero_da_serie_emitida As String = "NÃO"
            ' The nature is the last character of the series code, so a code ending in "N" gives
            ' "N" in column 5.
            Dim tipo_de_natureza = Strings.Right(SERIE_NORMAL, 1)


            ' A series found in the local database gets "SIM" in column 6 and "----" instead of
            ' the "GRAVAR" action in column 7; otherwise it keeps "NÃO" and "GRAVAR".
            Dim SE_JA_FOI_UTILIZADO As Boolean = objeto_series_locais.ESTA_SERIE_ESTA_NA_BD(item_da_no.seriesCode)
            Dim Ficha_serie1 As String = "GRAVAR"
            If SE_JA_FOI_UTILIZADO = True Then
                numero_da_serie_emitida = "SIM"
                Ficha_serie1 = "----"
            End If

            ' The comparison ignores case, so "vazio" also becomes an empty cell.
            If UCase(SERIE_CONTINGENCIA) = "VAZIO" Then
                SERIE_CONTINGENCIA = ""
            End If

            ' Values go in column order 0 to 7, which PINTAR_TABELA_INSERCAO and the cell click
            ' handler read by index.
            Me.tabelaClientes.Rows.Add({NUMERO_FICHA,
                                        CodigoTipoDocumentoAGT,
                                        NOME_DO_TIPO_DOCUMENTO,
                                        TIPO_DE_SERIE,
                                        SERIE_CONTINGENCIA,
                                        tipo_de_natureza,
                                        numero_da_serie_emitida,
                                        Ficha_serie1})
        Next


        ' Leaves no row selected after the refill.
        Me.tabelaClientes.ClearSelection()

        'TABELA
        PINTAR_TABELA_INSERCAO()
    End Sub
    Private Sub FrmSerieDocsAgtOnline_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TODAS_VENDAS()
    End Sub

    ''' <summary>
    ''' Only clicks on column 7 of a data row do anything; header clicks arrive with RowIndex -1 and
    ''' return at once.
    ''' </summary>
    Private Sub tabelaClientes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellContentClick
        'AO CLICAR NUMA CADA
        '**************************************************************
        If e.RowIndex < 0 Then Return
        '**************************************************************
        'BOTAO GRAVAR NA BD
        If e.ColumnIndex = 7 Then
            '**************************
            'DECLARACAO DE VARIAVEIS
            Dim TipoDocumento As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(1).Value.ToString()
            ' Column 3 holds the series code as listed, which is passed as the normal series.
            Dim SERIE_NORMAL As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(3).Value.ToString()
            ' Column 5, the nature (N or C), is the mode that ADICIONAR33 links the series under.
            Dim SERIE_CONTINGENCIA As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(5).Value.ToString()
            Dim SERIE_UTILIZADA As String = Me.tabelaClientes.Rows(e.RowIndex).Cells(6).Value.ToString()

            ' Rows marked "SIM" in any letter case are refused, so a series already in the
            ' database is not added again.
            If SERIE_UTILIZADA.ToUpper <> "SIM" Then
                Dim CONSULTA_SQL_VENDA As Boolean = Serie.ADICIONAR33(TipoDocumento, SERIE_NORMAL, SERIE_CONTINGENCIA)

                If CONSULTA_SQL_VENDA = True Then
                    Dim MENSAGEM_ERRO As String = "A SÉRIE FOI REGISTADA COM SUCESSO E JÁ ESTÁ DISPONÍVEL!"
                    MessageBox.Show(MENSAGEM_ERRO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' On success the form closes, so the table is not refreshed to show the new
                    ' "SIM" mark.
                    Me.Close()
                Else
                    Dim MENSAGEM_ERRO As String = "Lamentamos, mas não foi possível gravar a série!" & vbNewLine &
                        "Tente novamente."
                    MessageBox.Show(MENSAGEM_ERRO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                ' Leaves after either outcome of the save, so only one message is shown per click.
                Exit Sub
            Else
                Dim MENSAGEM_ERRO As String = "ESTA SÉRIE JÁ ESTÁ EM USO!"
                MessageBox.Show(MENSAGEM_ERRO, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Reloads with the current combo and footer values, so changes to the filters take effect
    ''' here.
    ''' </summary>
    Private Sub botaorecarregar_Click(sender As Object, e As EventArgs) Handles botaorecarregar.Click
        LISTAR_TODAS_VENDAS()
    End Sub

    ''' <summary>
    ''' Does the same reload as botaorecarregar.
    ''' </summary>
    Private Sub botaoNovaFacturaRecibo_Click(sender As Object, e As EventArgs) Handles botaoNovaFacturaRecibo.Click
        LISTAR_TODAS_VENDAS()
    End Sub

    ''' <summary>
    ''' Only updates the footer code and does not reload the list; a reload button or the next load
    ''' picks it up.
    ''' </summary>
    Private Sub comboTipoDocumento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboTipoDocumento.SelectedIndexChanged
        Dim CODIGO_DO_TIPO_DE_DOCUMENTO As String = "Todos"
        Dim CODIGO_ENCURTADO As String = UCase(comboTipoDocumento.Text)

        If Strings.Left(CODIGO_ENCURTADO, 5) <> "TODOS" Then
            CODIGO_DO_TIPO_DE_DOCUMENTO = Strings.Left(CODIGO_ENCURTADO, 2)
        End If

        rodapeCodigoTipoDocumento.Text = CODIGO_DO_TIPO_DE_DOCUMENTO
    End Sub
End Class
