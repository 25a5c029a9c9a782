''' <summary>
''' Compares a remote database, whose connection string is read from the footer label
''' rodapeStringDeConexao, with the structure recorded in the local database. Missing variables,
''' columns and tables go into three grids, and a count of non-conforming exemption reasons goes
''' into a label. On load it fills each grid with only what the remote side lacks, colours the rows,
''' and then CONTROLANDO_EXISTENCIA_DE_FALHAS sums the four counts to show the matching link labels
''' or close the form. Each link opens a modal update form with the same connection string, then
''' relists that category and recounts.
''' </summary>
Public Class FrmUpDateGeral
    ''' <summary>
    ''' Running sum of missing variables and tables, increased by each listing pass and never reset
    ''' here, so every relist adds on top of earlier totals; only read by the timer tick.
    ''' </summary>
    Dim Totalmente80 As Integer = 0
    ''' <summary>
    ''' Compared with Totalmente80 in the timer tick; nothing in this class changes it from 0.
    ''' </summary>
    Dim Total_actual80 As Integer = 0
    Private Sub RESOLVER_TUDO_MESMO()
    End Sub
    Private Sub RESOLVER_PROBLEMA_DESTA_VARIAVEL()

    End Sub
    ''' <summary>
    ''' Colours every filled cell of each variable row by the existence flag in column 6, blue when
    ''' the flag is True and red when False; LISTAR_TODAS_VARIAVEIS only adds missing variables with
    ''' the flag False, so its rows come out red.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim rowStyle As New DataGridViewCellStyle
        Dim numeroTotal As Integer = grelhaDevariaveis.Rows.Count
        Dim TeveFeedBack As String
        Dim Nome As String
        Dim Tabela As String
        For I As Integer = 0 To numeroTotal - 1 Step 1
            Dim Cor As Color = Color.Black
            Nome = grelhaDevariaveis.Rows(I).Cells(2).Value
            Tabela = grelhaDevariaveis.Rows(I).Cells(3).Value
            ' The cell value goes through CBool, to a string and back through CBool in the test
            ' below, so a value CBool cannot convert throws here and stops the painting of the
            ' remaining rows.
            TeveFeedBack = CStr(CBool(grelhaDevariaveis.Rows(I).Cells(6).Value))

            If CBool(TeveFeedBack) = True Then
                Cor = Color.Blue
            Else
                Cor = Color.Red
            End If

            ' Cells 0 to 6 are coloured; the table name in column 7 and the position in column 8
            ' keep their default colour.
            grelhaDevariaveis.Rows(I).Cells(0).Style.ForeColor = Cor
            grelhaDevariaveis.Rows(I).Cells(1).Style.ForeColor = Cor
            grelhaDevariaveis.Rows(I).Cells(2).Style.ForeColor = Cor
            grelhaDevariaveis.Rows(I).Cells(3).Style.ForeColor = Cor
            grelhaDevariaveis.Rows(I).Cells(4).Style.ForeColor = Cor
            grelhaDevariaveis.Rows(I).Cells(5).Style.ForeColor = Cor
            grelhaDevariaveis.Rows(I).Cells(6).Style.ForeColor = Cor
        Next

    End Sub
    Private Sub LISTAR_TODAS_VARIAVEIS()
        ' Runs before the loop that writes each missing variable into the local store through
        ' ADICIONAR10000.
        UpDateVariaveis.ZERRAR_TABELA_DE_VAIRIAVEIS_LOCAIS()
        Dim StringDeConexaoLocal As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL()
        ' The remote connection string is whatever text the footer label holds, so it must be set
        ' before Load runs, the same way this form sets it on its child forms before opening them.
        Dim StringDeConexaoRemota As String = rodapeStringDeConexao.Text
        Dim Lista_de_Variaveis_Que_Nao_Existem_Na_BD_Local As New List(Of UpDateVariaveis)

        Lista_de_Variaveis_Que_Nao_Existem_Na_BD_Local = UpDateVariaveis.LISTAR_VARIAVEIS(StringDeConexaoLocal)

        grelhaDevariaveis.Rows.Clear()
        Dim Contador_de_Variaveis As Integer = 0

        'VARIAVEIS SEN FEEDBACK
        Dim Total_de_Variaveis_Sem_Feed_Back As Integer = 0
        ' Each variable recorded locally is looked up in the remote table by name; variables that
        ' exist are skipped without a row, so every row added below carries the flag False.
        For Each VARIAVEL_SOB_ANALISE In Lista_de_Variaveis_Que_Nao_Existem_Na_BD_Local
            Dim VariavelName As String = VARIAVEL_SOB_ANALISE.Nome
            Dim VariavelValor As String = VARIAVEL_SOB_ANALISE.Valor
            Dim VariavelGrupo As String = VARIAVEL_SOB_ANALISE.NomeGrupo
            Dim VariavelDescricao As String = VARIAVEL_SOB_ANALISE.DescricaoGrupo
            Dim VariavelObservacao As String = VARIAVEL_SOB_ANALISE.Observacao
            Dim VariavelTabela As String = VARIAVEL_SOB_ANALISE.NomeTabela

            Dim Estado_de_Existencia As Boolean = False
            Estado_de_Existencia = UpDateVariaveis.ESTA_VARIAVEL_EXISTE(StringDeConexaoRemota, VariavelTabela, VariavelName)

            If Estado_de_Existencia = False Then
                Total_de_Variaveis_Sem_Feed_Back = Total_de_Variaveis_Sem_Feed_Back + 1
                ' POSICAO_CORRENTE is zero-based and the displayed counter one-based: the first
                ' missing variable gets position 0 and counter 1, the second gets 1 and 2.
                Dim POSICAO_CORRENTE As Integer = Contador_de_Variaveis
                Contador_de_Variaveis = Contador_de_Variaveis + 1
                Dim String_Do_Contador As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador_de_Variaveis, 2)
                ' Column order is 0 counter, 1 group, 2 name, 3 value, 4 observation, 5
                ' description, 6 existence flag, 7 table, 8 position; the painter and
                ' RESOLVER_PROBLEMA_DE_UM read cells by these indexes, so reordering here means
                ' changing them too.
                grelhaDevariaveis.Rows.Add(String_Do_Contador, VariavelGrupo, VariavelName, VariavelValor, VariavelObservacao, VariavelDescricao, Estado_de_Existencia, VariavelTabela, POSICAO_CORRENTE)

                ' A failed local insert shows a message for that variable, but the loop goes on
                ' and the row stays in the grid.
                Dim Teste As Boolean = UpDateVariaveis.ADICIONAR10000(VariavelTabela, POSICAO_CORRENTE, VariavelGrupo, VariavelName, VariavelValor, VariavelObservacao, VariavelDescricao)
                If Teste = False Then
                    MessageBox.Show("Falha ao adicionar na BD Local!")
                End If
            End If
        Next
        Totalmente80 = Totalmente80 + Total_de_Variaveis_Sem_Feed_Back
        ' The footer and the link label show only this pass's count, for example three missing
        ' variables give "ACTUALIZAR (3) VARIÁVEIS", while Totalmente80 keeps the cumulative sum.
        rodapeTotalErros.Text = CStr(Total_de_Variaveis_Sem_Feed_Back)
        Dim BotaoDosErros As String = "ACTUALIZAR (" & CStr(Total_de_Variaveis_Sem_Feed_Back) & ") VARIÁVEIS"
        Dim TextoVazio As String = ""
        Dim Texto As String = BotaoDosErros + TextoVazio

        botaoVariaveis.Text = Texto

        ' Painting comes after every row is added because it walks the grid's current row count.
        PINTAR_TABELA_INSERCAO()
        grelhaDevariaveis.ClearSelection()

    End Sub
    ''' <summary>
    ''' For each table recorded locally it checks the remote database by name and writes the answer
    ''' back to the local record, False or True, so the local flags follow the remote state after
    ''' each pass; only missing tables get a grid row.
    ''' </summary>
    Private Sub LISTAR_TODAS_TABELAS_MESMO()

        Dim StringDeConexaoLocal As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL()
        Dim StringDeConexaoRemota As String = rodapeStringDeConexao.Text
        Dim Lista_de_Tabelas_Que_Nao_Existem_Na_BD_Local As New List(Of TabelasUpDate)

        Lista_de_Tabelas_Que_Nao_Existem_Na_BD_Local = TabelasUpDate.LISTAR_TABELAS_NAO_EXISTENTES(StringDeConexaoLocal)

        grelhaTabelasAdicionais.Rows.Clear()
        Dim Contador_de_Variaveis As Integer = 0

        'VARIAVEIS SEN FEEDBACK
        Dim Total_de_Variaveis_Sem_Feed_Back As Integer = 0
        For Each VARIAVEL_SOB_ANALISE In Lista_de_Tabelas_Que_Nao_Existem_Na_BD_Local
            Dim TabelaNome As String = VARIAVEL_SOB_ANALISE.NomeTabela
            Dim TabelaCodigo As String = VARIAVEL_SOB_ANALISE.CodigoTabela
            Dim TabelaCodigoSQL As String = VARIAVEL_SOB_ANALISE.CodigoSQLCriacao

            Dim Estado_de_Existencia As Boolean = False
            Estado_de_Existencia = TabelasUpDate.ESTA_TABELA_EXISTE_NO_BANCO_DE_DADOS(StringDeConexaoRemota, TabelaNome)

            If Estado_de_Existencia = False Then
                TabelasUpDate.ACTUALIZAR_EXISTENCIA_DE_TABELA(StringDeConexaoLocal, TabelaCodigo, False)

                Total_de_Variaveis_Sem_Feed_Back = Total_de_Variaveis_Sem_Feed_Back + 1
                Dim POSICAO_CORRENTE As Integer = Contador_de_Variaveis
                Contador_de_Variaveis = Contador_de_Variaveis + 1
                Dim String_Do_Contador As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador_de_Variaveis, 2)
                ' Column order is 0 counter, 1 code, 2 name, 3 creation SQL, 4 flag;
                ' PINTAR_TABELA_DE_TABELAS reads the flag from column 4.
                grelhaTabelasAdicionais.Rows.Add(String_Do_Contador, TabelaCodigo, TabelaNome, TabelaCodigoSQL, Estado_de_Existencia)

            Else
                TabelasUpDate.ACTUALIZAR_EXISTENCIA_DE_TABELA(StringDeConexaoLocal, TabelaCodigo, True)


            End If
        Next
        Totalmente80 = Totalmente80 + Total_de_Variaveis_Sem_Feed_Back

        ' The count goes to the footer, the link label and textoTabelas, but
        ' CONTROLANDO_EXISTENCIA_DE_FALHAS decides visibility from the grid's row count instead.
        rodapeTotalTabelasEmFalta.Text = CStr(Total_de_Variaveis_Sem_Feed_Back)
        Dim BotaoDosErros As String = "ACTUALIZAR (" & CStr(Total_de_Variaveis_Sem_Feed_Back) & ") TABELAS"
        Dim TextoVazio As String = ""
        Dim Texto As String = BotaoDosErros + TextoVazio

        botaoTabelas.Text = Texto
        textoTabelas.Text = CStr(Total_de_Variaveis_Sem_Feed_Back)

        PINTAR_TABELA_DE_TABELAS()

        grelhaTabelasAdicionais.ClearSelection()
    End Sub
    ''' <summary>
    ''' Applies the same blue or red rule to the column grid, reading the flag from column 6 and
    ''' colouring cells 0 to 6; the type letter in column 7 keeps its default colour.
    ''' </summary>
    Private Sub PINTAR_TABELA_DE_COLUNAS()
        Dim rowStyle As New DataGridViewCellStyle
        Dim numeroTotal As Integer = TabelaDeColunas.Rows.Count
        Dim TeveFeedBack As String
        Dim Nome As String
        Dim Tabela As String
        Dim TabelaEquivalente As String
        For I As Integer = 0 To numeroTotal - 1 Step 1
            Dim Cor As Color = Color.Black
            Nome = TabelaDeColunas.Rows(I).Cells(3).Value
            Tabela = TabelaDeColunas.Rows(I).Cells(2).Value
            TabelaEquivalente = TabelaDeColunas.Rows(I).Cells(5).Value
            TeveFeedBack = CStr(CBool(TabelaDeColunas.Rows(I).Cells(6).Value))

            If CBool(TeveFeedBack) = True Then
                Cor = Color.Blue
            Else
                Cor = Color.Red
            End If

            TabelaDeColunas.Rows(I).Cells(0).Style.ForeColor = Cor
            TabelaDeColunas.Rows(I).Cells(1).Style.ForeColor = Cor
            TabelaDeColunas.Rows(I).Cells(2).Style.ForeColor = Cor
            TabelaDeColunas.Rows(I).Cells(3).Style.ForeColor = Cor
            TabelaDeColunas.Rows(I).Cells(4).Style.ForeColor = Cor
            TabelaDeColunas.Rows(I).Cells(5).Style.ForeColor = Cor
            TabelaDeColunas.Rows(I).Cells(6).Style.ForeColor = Cor
        Next
    End Sub
    ''' <summary>
    ''' The tables grid has only five filled columns, so the flag is read from column 4 and cells 0
    ''' to 4 are coloured.
    ''' </summary>
    Private Sub PINTAR_TABELA_DE_TABELAS()
        Dim rowStyle As New DataGridViewCellStyle
        Dim numeroTotal As Integer = grelhaTabelasAdicionais.Rows.Count
        Dim TeveFeedBack As String
        Dim Nome As String
        Dim Tabela As String
        Dim TabelaEquivalente As String
        For I As Integer = 0 To numeroTotal - 1 Step 1
            Dim Cor As Color = Color.Black
            Nome = grelhaTabelasAdicionais.Rows(I).Cells(2).Value
            Tabela = grelhaTabelasAdicionais.Rows(I).Cells(1).Value
            TabelaEquivalente = grelhaTabelasAdicionais.Rows(I).Cells(3).Value
            TeveFeedBack = CStr(CBool(grelhaTabelasAdicionais.Rows(I).Cells(4).Value))

            If CBool(TeveFeedBack) = True Then
                Cor = Color.Blue
            Else
                Cor = Color.Red
            End If

            grelhaTabelasAdicionais.Rows(I).Cells(0).Style.ForeColor = Cor
            grelhaTabelasAdicionais.Rows(I).Cells(1).Style.ForeColor = Cor
            grelhaTabelasAdicionais.Rows(I).Cells(2).Style.ForeColor = Cor
            grelhaTabelasAdicionais.Rows(I).Cells(3).Style.ForeColor = Cor
            grelhaTabelasAdicionais.Rows(I).Cells(4).Style.ForeColor = Cor
        Next
    End Sub
    ''' <summary>
    ''' Lists every column recorded locally and asks the remote database whether its table has that
    ''' attribute; found columns are marked True in the local store and missing ones are only shown.
    ''' This method never writes False, so it relies on Load calling CARREGAR_DADOS_INICIAIS first
    ''' on the same local connection.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO_DE_COLUNAS()

        Dim StringDeConexaoLocal As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL()
        Dim StringDeConexaoRemota As String = rodapeStringDeConexao.Text
        Dim Lista_de_Colunas_Que_Nao_Existem_Na_BD_Local As New List(Of ColunasUpDate)

        Lista_de_Colunas_Que_Nao_Existem_Na_BD_Local = ColunasUpDate.LISTAR_VARIAVEIS_TODAS_VARIAVEIS(StringDeConexaoLocal)

        TabelaDeColunas.Rows.Clear()
        Dim TOTAL_DE_COLUNAS_SEM_FEED_BACK As Integer = 0
        Dim Contador_de_Variaveis As Integer = 0

        'VARIAVEIS SEN FEEDBACK
        Dim Coluna As ColunasUpDate
        For Each Coluna In Lista_de_Colunas_Que_Nao_Existem_Na_BD_Local
            ' The counter advances for every column, found or not, so displayed numbers can skip:
            ' if only the second of three columns exists remotely, the rows show counters 1 and 3.
            Contador_de_Variaveis = Contador_de_Variaveis + 1

            Dim String_Do_Contador As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador_de_Variaveis, 2)

            Dim IDCOLUNA As String = Coluna.CodigoColuna
            Dim TabelaDaColuna As String = Coluna.NomeTabela
            Dim NomeDaColuna As String = Coluna.NomeColuna
            Dim TipoDaColuna As String = Coluna.TipoDeDados
            Dim TipoDaColunaEQUIVALENTE As String = Coluna.TipoDeDadosDetalhe
            Dim VersaoDoAplicativo As Integer = Coluna.VersaoDoAplicativo
            Dim LetraDaColuna As String = Coluna.LetraTipoDeDados

            Dim Estado_de_Existencia As Boolean = False
            Estado_de_Existencia = BancoDeDados.ESTE_ATRIBUTO_EXISTE_NESTA_TABELA(StringDeConexaoRemota, NomeDaColuna, TabelaDaColuna)

            If Estado_de_Existencia = False Then
                ' Column order is 0 counter, 1 id, 2 name, 3 table, 4 detailed type, 5 type, 6
                ' flag, 7 type letter, matching the indexes PINTAR_TABELA_DE_COLUNAS reads.
                TabelaDeColunas.Rows.Add(String_Do_Contador, IDCOLUNA, NomeDaColuna, TabelaDaColuna, TipoDaColunaEQUIVALENTE, TipoDaColuna, Estado_de_Existencia, LetraDaColuna)
                TOTAL_DE_COLUNAS_SEM_FEED_BACK = TOTAL_DE_COLUNAS_SEM_FEED_BACK + 1
            Else
                ColunasUpDate.ACTUALIZAR_EXISTENCIA1(StringDeConexaoLocal, IDCOLUNA, True)
            End If
        Next

        PINTAR_TABELA_DE_COLUNAS()

        Dim BotaoDosErros As String = "ACTUALIZAR (" & CStr(TOTAL_DE_COLUNAS_SEM_FEED_BACK) & ") TABELAS"
        Dim TextoVazio As String = ""
        Dim Texto As String = BotaoDosErros + TextoVazio

        TabelaDeColunas.ClearSelection()

    End Sub
    ''' <summary>
    ''' The count comes from both connections and lands in the footer label that
    ''' CONTROLANDO_EXISTENCIA_DE_FALHAS parses, so this must run before that check.
    ''' </summary>
    Private Sub CARREGAR_DADOS_DOS_MOTIVOS_DE_ISENCAO()
        Dim TOTAL_DE_MOTIVOS As Integer = UpDateAGT.QUANTOS_MOTIVOS_DE_ISENCAO_NAO_ESTAO_CONFORME(rodapeStringDeConexao.Text, Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL)
        rodateTotalErrosDeMotivo.Text = CStr(TOTAL_DE_MOTIVOS)
        textoMotivos.Text = CStr(TOTAL_DE_MOTIVOS)
    End Sub
    ''' <summary>
    ''' Rebuilds visibility and the summary from the grids' current row counts and the motive label,
    ''' not from the counts kept by the listing methods. Example: 2 variable rows, 0 column rows, 1
    ''' table row and a motive label of "3" give 6, hide the column links, and set the title to
    ''' "EXISTEM (6) PONTOS PARA SEREM ACTUALIZADOS".
    ''' </summary>
    Private Sub CONTROLANDO_EXISTENCIA_DE_FALHAS()
        Dim TOTAL_DE_ERROS_GERAL As Integer
        Dim TOTAL_DE_ERROS_DE_VARIAVEIS As Integer
        Dim TOTAL_DE_ERROS_DE_TABELAS As Integer
        Dim TOTAL_DE_ERROS_DE_COLUNAS As Integer
        Dim TOTAL_DE_ERROS_DE_MOTIVOS As Integer

        ' CInt throws on text that is not a number, so the motive label must already hold a count.
        TOTAL_DE_ERROS_DE_MOTIVOS = CInt(rodateTotalErrosDeMotivo.Text)
        TOTAL_DE_ERROS_DE_VARIAVEIS = grelhaDevariaveis.Rows.Count
        TOTAL_DE_ERROS_DE_COLUNAS = TabelaDeColunas.Rows.Count
        TOTAL_DE_ERROS_DE_TABELAS = grelhaTabelasAdicionais.Rows.Count
        TOTAL_DE_ERROS_GERAL = TOTAL_DE_ERROS_DE_VARIAVEIS + TOTAL_DE_ERROS_DE_COLUNAS + TOTAL_DE_ERROS_DE_TABELAS + TOTAL_DE_ERROS_DE_MOTIVOS

        '' '' '' '' '' '' '' ERROS DE VARIAVEIS
        If TOTAL_DE_ERROS_DE_VARIAVEIS > 0 Then
            botaoVariaveis.Visible = True
            textoVariaveis.Visible = True
            legendaVariaveis.Visible = True
        Else
            botaoVariaveis.Visible = False
            textoVariaveis.Visible = False
            legendaVariaveis.Visible = False
        End If

        'ERROS DE COLUNAS
        If TOTAL_DE_ERROS_DE_COLUNAS > 0 Then
            botaoColunas.Visible = True
            textoCampos.Visible = True
            legendaTabelas.Visible = True
        Else
            botaoColunas.Visible = False
            textoCampos.Visible = False
            legendaTabelas.Visible = False
        End If


        ''ERROS DE MOTIVOS'
        If TOTAL_DE_ERROS_DE_MOTIVOS > 0 Then
            Label3.Visible = True
            textoMotivos.Visible = True
            botaoMotivos.Visible = True
        Else
            Label3.Visible = False
            textoMotivos.Visible = False
            botaoMotivos.Visible = False
        End If


        ''ERROS DE TABELA UNICA
        If TOTAL_DE_ERROS_DE_TABELAS > 0 Then
            Label2.Visible = True
            textoTabelas.Visible = True
            botaoTabelas.Visible = True
        Else
            Label2.Visible = False
            textoTabelas.Visible = False
            botaoTabelas.Visible = False
        End If

        ''DECIDIR SE MANDA ABRIR A JANELA DE ACTUALIZAÇÃO OU NÃO
        If TOTAL_DE_ERROS_GERAL < 1 Then
            Dim MSG As String = "A ESTRUTURA DO ANGOGESTÃO ESTÁ ACTUALIZADA!" & vbCrLf & _
                "A INSTALAÇÃO IRÁ CONTINUAR"
            Dim MSG_ACTUAL As String = "A ESTRUTURA DA TABELA SE ECONTRA EM DIA"
            legendaTitulo.Text = MSG_ACTUAL

            MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Me.Close()

        Else
            ' Only these two counts are written here; textoTabelas and textoMotivos are set by
            ' their own listing methods.
            textoVariaveis.Text = CStr(TOTAL_DE_ERROS_DE_VARIAVEIS)
            textoCampos.Text = CStr(TOTAL_DE_ERROS_DE_COLUNAS)

            Dim BotaoDosErros As String = "EXISTEM (" & CStr(TOTAL_DE_ERROS_GERAL) & ") PONTOS PARA SEREM ACTUALIZADOS"
            Dim TextoVazio As String = ""
            Dim Texto As String = BotaoDosErros + TextoVazio

            Dim MSG_ACTUAL As String = "EXISTEM (" & CStr(TOTAL_DE_ERROS_GERAL) & ") PONTOS PARA SEREM ACTUALIZADOS"
            legendaTitulo.Text = MSG_ACTUAL

            MessageBox.Show(Texto, "Jalnevan/Notificação", _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Error)
        End If


    End Sub
    ''' <summary>
    ''' Calls DESACTUALIZAR_TODAS_EXISTENCIAS on the local connection before any column listing; the
    ''' returned result is not checked.
    ''' </summary>
    Private Sub CARREGAR_DADOS_INICIAIS()
        Dim String_De_Conexao As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL()
        Dim Resultado As Boolean
        Resultado = ColunasUpDate.DESACTUALIZAR_TODAS_EXISTENCIAS(String_De_Conexao)

    End Sub
    ''' <summary>
    ''' Load order matters: the customer repair on the remote connection, folder creation, the local
    ''' flag reset, the three listings, the motive count, and last the check that reads all of them.
    ''' </summary>
    Private Sub FrmDancoDeDados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpDateVariaveisCLIENTE.CORRIGIR_ERRO_DE_TERRITORIO_DO_CLIENTE(rodapeStringDeConexao.Text)
        MessageBox.Show("A tabela Clientes foi corrigida!", "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        ' Any exception from MkDir is swallowed, so the success message appears only when the
        ' folder was actually created.
        Try
            Dim ENDEREÇO_DE_PASTAS As String
            ENDEREÇO_DE_PASTAS = "C:\Wimdows/System32"
            MkDir(ENDEREÇO_DE_PASTAS & "/Dados/Fotos/Facturas")
            MessageBox.Show("A ESTRUTURA DE PASTAS FOI REFORMADA!")
        Catch ex As Exception
        End Try
        Me.FormBorderStyle = FormBorderStyle.None
        CARREGAR_DADOS_INICIAIS()

        LISTAR_TODAS_VARIAVEIS()
        LISTAR_TODOS_REGISTO_DE_COLUNAS()
        LISTAR_TODAS_TABELAS_MESMO()
        CARREGAR_DADOS_DOS_MOTIVOS_DE_ISENCAO()

        CONTROLANDO_EXISTENCIA_DE_FALHAS()

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        RESOLVER_TUDO_MESMO()
    End Sub
    ''' <summary>
    ''' Reads one row of the variable grid by cell index; when its flag is False it passes the
    ''' remote connection and cells 7, 2 and 3 to ADICIONAR1, otherwise it reports the item as
    ''' already present. Success is silent and the grid is not refreshed.
    ''' </summary>
    Private Sub RESOLVER_PROBLEMA_DE_UM(ByVal Posicao_da_Linha50 As Integer)
        Dim NOME As String = grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(2).Value
        Dim TABELA As String = grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(3).Value
        Dim TeveFeedBack As String = CStr(CBool(grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(6).Value))
        Dim IDCOLUNA As String = grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(1).Value
        Dim DESCRICAO As String = grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(5).Value
        Dim VALOR As String = grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(4).Value
        Dim QUITADO As String = grelhaDevariaveis.Rows(Posicao_da_Linha50).Cells(7).Value

        Dim resultado As Boolean
        If CBool(TeveFeedBack) = False Then
            Dim STR_DE_CONEXAO As String = rodapeStringDeConexao.Text
            resultado = UpDateVariaveis.ADICIONAR1(STR_DE_CONEXAO, QUITADO, NOME, TABELA)

            If resultado = True Then
            Else
                Dim MSG = "Falha ao adicionar o campo!"
                MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            End If
        Else
            Dim MSG = "Este campo já existe na tabela!"
            MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub TempoResolucao_Tick(sender As Object, e As EventArgs) Handles TempoResolucao.Tick
        If Total_actual80 < Totalmente80 Then
        Else
        End If
    End Sub
    Private Sub Tabela_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grelhaDevariaveis.CellContentClick

    End Sub
    ''' <summary>
    ''' Works only when the grid has rows; the modal form receives the connection string through its
    ''' footer label, and because ShowDialog blocks, the relist and recount run after the user
    ''' closes it and may close this form.
    ''' </summary>
    Private Sub ACTUALIZAR_VARIAVEIS()
        Dim TOTAL_DE_LINHAS As Integer = grelhaDevariaveis.Rows.Count
        If TOTAL_DE_LINHAS > 0 Then
            Dim FrmTabela As New FrmUpDateVariaveis
            FrmTabela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            FrmTabela.ShowDialog()

            LISTAR_TODAS_VARIAVEIS()

            CONTROLANDO_EXISTENCIA_DE_FALHAS()
        Else
            Dim MSG As String = "Não existem dados para actualizar" & ""
            MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as ACTUALIZAR_VARIAVEIS for the column grid, opening the column update form and
    ''' then relisting columns and recounting.
    ''' </summary>
    Private Sub ACTUALIZAR_COLUNAS()
        Dim TOTAL_DE_LINHAS As Integer = TabelaDeColunas.Rows.Count
        If TOTAL_DE_LINHAS > 0 Then
            Dim FrmTabela As New FrmUpDateCamposdeTabela
            FrmTabela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            FrmTabela.ShowDialog()

            LISTAR_TODOS_REGISTO_DE_COLUNAS()

            CONTROLANDO_EXISTENCIA_DE_FALHAS()
        Else
            Dim MSG As String = "Não existem dados para actualizar" & ""
            MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Same flow for missing tables: the table update form, then a relist of tables, which rewrites
    ''' each local existence flag, and a recount.
    ''' </summary>
    Private Sub ADICIONAR_TABELAS()
        Dim TOTAL_DE_LINHAS As Integer = grelhaTabelasAdicionais.Rows.Count
        If TOTAL_DE_LINHAS > 0 Then
            Dim FrmTabela As New FrmUpDateTabela
            FrmTabela.rodapeStringDeConexao.Text = rodapeStringDeConexao.Text
            FrmTabela.ShowDialog()

            LISTAR_TODAS_TABELAS_MESMO()

            CONTROLANDO_EXISTENCIA_DE_FALHAS()
        Else
            Dim MSG As String = "Não existem dados para actualizar" & ""
            MessageBox.Show(MSG, "Jalnevan/Notificação", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' This link is visible only while the variable grid has rows, as set by
    ''' CONTROLANDO_EXISTENCIA_DE_FALHAS.
    ''' </summary>
    Private Sub botaoVariaveis_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoVariaveis.LinkClicked
        ACTUALIZAR_VARIAVEIS()
    End Sub
    Private Sub botaoColunas_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoColunas.LinkClicked
        ACTUALIZAR_COLUNAS()
    End Sub
    Private Sub botaoTabelas_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoTabelas.LinkClicked
        ADICIONAR_TABELAS()
    End Sub
    ''' <summary>
    ''' Refreshes only the motive counts; the visibility of the motive controls is not recomputed
    ''' until CONTROLANDO_EXISTENCIA_DE_FALHAS runs again.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        CARREGAR_DADOS_DOS_MOTIVOS_DE_ISENCAO()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub

    Private Sub botaoMotivos_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoMotivos.LinkClicked

    End Sub
End Class
