' Manages a grid of registered companies for a multi-company setup. On load it makes sure the
' configuration database and its companies table exist, seeding the first company from Navegacao
' values, then fills the grid from MultiEmpresa.LISTAR and colours each row. Actions read the
' company code from column 1 of the single selected row to edit, toggle activation or mark a
' default, and each one reloads the grid afterwards. One edit panel swaps with the top container,
' and rodapeCodigoEmpresa holds either "Novo" or the code being edited, which GRAVAR uses to
' choose between creating and updating. Every data call receives the connection string held in
' rodapeConexao.Text.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Torvalor.JalviZa

Public Class FrmInstalacaoMulti

    ''' <summary>
    ''' Colours columns 0 to 7 of each row from the two boolean columns. LISTAR_TODOS_REGISTO puts
    ''' EhPadrao in column 6 and EstaActivada in column 7, whatever the local variable names say. A
    ''' row whose column 7 is False is red. Otherwise it is blue when column 6 is True and black
    ''' when it is not. CBool turns an empty cell into False.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()


        Dim e As New DataGridViewCellStyle

        'definir aqui a nova cor do texto em função da nova posição do elemento na tabela
        Dim tamanho As Integer = Tabela.Rows.Count

        For X = 0 To tamanho - 1

            Dim ActivarEmpresa As String
            ActivarEmpresa = CBool(Tabela.Rows(X).Cells(6).Value)


            Dim PadrãoEmpresa As String
            PadrãoEmpresa = CBool(Tabela.Rows(X).Cells(7).Value)

            Dim cor As Color = Color.Black


            If PadrãoEmpresa = True Then

                If ActivarEmpresa = True Then

                    cor = Color.Blue

                Else

                    cor = Color.Black

                End If

            Else

                cor = Color.Red

            End If


            Tabela.Rows(X).Cells(0).Style.ForeColor = cor
            Tabela.Rows(X).Cells(1).Style.ForeColor = cor
            Tabela.Rows(X).Cells(2).Style.ForeColor = cor
            Tabela.Rows(X).Cells(3).Style.ForeColor = cor
            Tabela.Rows(X).Cells(4).Style.ForeColor = cor
            Tabela.Rows(X).Cells(5).Style.ForeColor = cor
            Tabela.Rows(X).Cells(6).Style.ForeColor = cor
            Tabela.Rows(X).Cells(7).Style.ForeColor = cor

        Next

    End Sub



    ''' <summary>
    ''' Rebuilds the grid from the company list for the current connection. The rows are cleared
    ''' first so that calling it again after every action does not duplicate entries.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()

        Dim ConexaoTeste As String
        ConexaoTeste = rodapeConexao.Text

        Dim ListaDeEmpresas As New List(Of MultiEmpresa)

        ListaDeEmpresas = MultiEmpresa.LISTAR(ConexaoTeste)

        Tabela.Rows.Clear()

        Dim contador As Integer = 0
        For Each valor As MultiEmpresa In ListaDeEmpresas
            contador += 1
            ' The first column is a 1-based running position produced here, not a stored value,
            ' padded by the helper to a length of 2.
            Dim numero As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 2)
            Dim CodigoEmpresa As String = valor.CodigoEmpresa
            Dim NomeEmpresa As String = valor.NomeEmpresa
            Dim NumerodeIdentificacaoFiscal As String = valor.NIF
            Dim PastaInstalada As String = valor.CaminhoWindows
            Dim DataDeRegisto00 As Date = valor.DataRegisto
            Dim DataDeRegisto01 As Date = valor.DataRegisto
            ' Only this formatted registration date reaches the grid, in column 4.
            Dim DataDeRegisto02 As Date = Converter.FORMATAR_DATA_HORA_DD_MM_AAAA_SEPARADOR_TRACO(DataDeRegisto01)
            Dim GabarPadrao As Boolean = valor.EhPadrao
            Dim Estado As Boolean = valor.EstaActivada

            Dim StringEstado As String = "Normal"


            ' The initial "Normal" is always replaced, so column 5 shows only ACTIVA or INACTIVA.
            If valor.EstaActivada Then

                StringEstado = "ACTIVA"

            Else

                StringEstado = "INACTIVA"

            End If

            ' The column order is relied on elsewhere: the actions read the code from column 1,
            ' and PINTAR_TABELA_INSERCAO reads the flags from columns 6 and 7.
            Tabela.Rows.Add(numero, CodigoEmpresa, NomeEmpresa, NumeroDeIdentificacaoFiscal, DataDeRegisto02, StringEstado, GabarPadrao, Estado)

        Next
        ' No row stays selected after a reload, so the user must pick a row again before the next
        ' action.
        Tabela.ClearSelection()

        'Chamar desde logo a função que pinta a tabela
        PINTAR_TABELA_INSERCAO()


    End Sub


    ''' <summary>
    ''' Loads one company by code into the edit fields. Assigning the texts raises TextChanged,
    ''' which runs VALIDAR_FORMULARIO and sets botaoGravar accordingly.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(Codigo50 As String)


        Dim OrigemNumerosSeries As New MultiEmpresa

        OrigemNumerosSeries = MultiEmpresa.BUSCAR_UMA_EMPRESA(rodapeConexao.Text, Codigo50)

        textoNomeEmpresa.Text = OrigemNumerosSeries.NomeEmpresa
        textoNifDaEmpresa.Text = OrigemNumerosSeries.NIF

        rodapeCodigoEmpresa.Text = OrigemNumerosSeries.CodigoEmpresa

    End Sub


    ''' <summary>
    ''' True shows the edit panel and hides the top container, and False does the reverse, so the
    ''' two are never visible together.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(Codigo50 As Boolean)


        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not (Codigo50)

    End Sub


    Private Sub PREPARAR_PARA_NOVO_REGISTO()

        MOSTRAR_ESCONDER(True)

        textoNomeEmpresa.Text = ""
        textoNifDaEmpresa.Text = ""

        ' Disabled explicitly because TextChanged, and with it validation, does not fire when the
        ' fields were already empty.
        botaoGravar.Enabled = False

        ' GRAVAR compares this marker case-insensitively to decide that a new company is being
        ' created.
        rodapeCodigoEmpresa.Text = "Novo"

    End Sub

    Private Sub EDITAR_ESTE_REGISTO()

        ' Exactly one selected row is required. Both no selection and a multi-row selection show
        ' the same message.
        If Tabela.SelectedRows.Count = 1 Then

            Dim Codigo50 As String
            ' Column 1 holds the company code, as written by LISTAR_TODOS_REGISTO.
            Codigo50 = Tabela.SelectedRows(0).Cells(1).Value

            BUSCAR_E_ESCREVER(Codigo50)

            rodapeCodigoEmpresa.Text = Codigo50

            MOSTRAR_ESCONDER(True)

        Else

            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Calls MultiEmpresa.ACTIVAR_OU_DESACTIVAR_EMPRESA for the selected code, passing False as the
    ''' flag every time. The boolean it returns picks the message, and the grid is reloaded on both
    ''' outcomes so it shows what is stored.
    ''' </summary>
    Private Sub ACTIVAR_OU_DESACTIVAR()

        If Tabela.SelectedRows.Count = 1 Then

            Dim Codigo50 As String
            Codigo50 = Tabela.SelectedRows(0).Cells(1).Value

            Dim Codigo51 As Boolean = False


            Dim Teste As Boolean = MultiEmpresa.ACTIVAR_OU_DESACTIVAR_EMPRESA(rodapeConexao.Text, Codigo50, Codigo51)

            If Teste Then

                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LISTAR_TODOS_REGISTO()

            Else

                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                LISTAR_TODOS_REGISTO()

            End If

        Else

            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Asks MultiEmpresa to make the selected company the default, then reloads on both outcomes,
    ''' so the blue row in PINTAR_TABELA_INSERCAO follows the stored default flag.
    ''' </summary>
    Private Sub TORNAR_PADRAO()

        If Tabela.SelectedRows.Count = 1 Then

            Dim Codigo50 As String
            Codigo50 = Tabela.SelectedRows(0).Cells(1).Value

            Dim Codigo51 As Boolean = False


            Dim Teste As Boolean = MultiEmpresa.PADRONIZAR_UMA_EMPRESA(rodapeConexao.Text, Codigo50)

            If Teste Then

                MessageBox.Show("A empresa foi definida como padrão com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                LISTAR_TODOS_REGISTO()

            Else

                MessageBox.Show("Falha ao tentar definir a empresa como padrão!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                LISTAR_TODOS_REGISTO()

            End If

        Else

            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub

    ''' <summary>
    ''' Saves the edit panel with Codigo99 set to False, whereas the seeding in
    ''' CONTROLAR_EXISTENCIA_DA_BASE_DE_DADOS_CONFIG passes True. For a new company the steps run in
    ''' order, each only if the previous one succeeded: save the record, create the server from the
    ''' NIF, then write the initial data.
    ''' </summary>
    Private Sub GRAVAR()

        Dim Validacoes As Boolean = True

        If Validacoes Then

            Dim Codigo50 As String = rodapeCodigoEmpresa.Text
            Dim Codigo51 As String = textoNomeEmpresa.Text
            Dim Codigo52 As String = textoNifDaEmpresa.Text

            Dim Codigo99 As Boolean = False

            ' The NIF goes in as typed. The same value later names the server and is passed twice
            ' to the initial-data call.
            Dim Teste As Boolean = MultiEmpresa.GRAVAR_REGISTO(rodapeConexao.Text, Codigo99, Codigo50, Codigo51, Codigo52)

            If Teste Then

                If UCase(Codigo50) = "NOVO" Then

                    ' The new company's server is created from the NIF. If this fails, the record
                    ' stays saved and the edit panel is closed.
                    Dim resultadoDaCriacao = Instalacao.CRIAR_SERVIDOR(Codigo52, True)

                    If resultadoDaCriacao = True Then

                        ' The arguments are NIF, name and NIF again, in that order.
                        Dim resultadoGaratntido = MultiEmpresa.GRAVAR_DADOS_INICIAIS_DA_EMPRESA11(Codigo52, Codigo51, Codigo52)

                        If resultadoGaratntido = True Then

                            Dim mensagemOperacao01 As String = "A NOVA EMPRESA FOI INSTALADA COM SUCESSO!" & vbNewLine & vbNewLine &
                                "Deseja reinicia o aplicativo?"

                            Dim resultadoDaOperacao As DialogResult = MessageBox.Show(mensagemOperacao01, "Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                            ' The application restarts only if the user answers Yes. Otherwise the
                            ' code falls through to close the panel and reload.
                            If resultadoDaOperacao = DialogResult.Yes Then

                                Application.Restart()

                            End If

                        Else

                            Dim mensagemRecuo As String = "A Empresa foi instalada com sucesso!" & vbNewLine &
                                "Mas, não foi configurada."

                            Dim mensagemOperacao01 As String = "Não foi possível instalar o servidor para a nova empresa" & vbNewLine &
                            "Tente novamente."

                            MessageBox.Show(mensagemOperacao01, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        End If

                        ' Reached after both full success and failure of the initial data, so the
                        ' saved company appears in the grid either way.
                        MOSTRAR_ESCONDER(False)

                        LISTAR_TODOS_REGISTO()

                    Else

                        Dim mensagemOperacao As String = "Não foi possível instalar o servidor para a nova empresa" & vbNewLine &
                            "Tente novamente."

                        MessageBox.Show(mensagemOperacao, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        MOSTRAR_ESCONDER(False)

                        LISTAR_TODOS_REGISTO()

                    End If

                Else

                    Dim mensagemOperacao As String = "DADOS ACTUALIZADOS COM SUCESSO!"

                    MessageBox.Show(mensagemOperacao, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    MOSTRAR_ESCONDER(False)

                    LISTAR_TODOS_REGISTO()

                End If

            Else

                ' On a failed save the panel stays open with the typed values, so the user can
                ' retry without entering them again.
                MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                MOSTRAR_ESCONDER(True)

            End If

        Else

            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub


    ''' <summary>
    ''' Runs on load before the grid is filled. It only acts when the configuration file is absent.
    ''' It then creates the database, creates the companies table over the rodapeConexao connection,
    ''' and registers a first company from Navegacao's name and NIF. Each step runs only if the one
    ''' before succeeded, and each failure shows its own message.
    ''' </summary>
    Private Sub CONTROLAR_EXISTENCIA_DA_BASE_DE_DADOS_CONFIG()


        Dim DiretorioDoSistemaOperacional As String = "C:\Wimdows/agconfig.accdb"
        Dim Conexao As String = rodapeConexao.Text


        Dim resultado = Ficheiro.VERIFICAR_SE_UM_FICHEIRO_EXISTE(DiretorioDoSistemaOperacional)


        If resultado = False Then

            'Base não Existe... Criar base de daodos

            Dim resultadoPrimario As Boolean = Ficheiro.CRIAR_BANCO_DE_DADOS_CONFIG(DiretorioDoSistemaOperacional)

            If resultadoPrimario = True Then

                Dim resultadoGlobal As Boolean = TabelaDoAccess.CRIAR_TABELA_EMPRESAS(Conexao)

                If resultadoGlobal Then

                    'Gravar a primeiro empresa
                    'Descaregar a confguração para empresa padrão... A primeira empresa do sistema

                    Dim Codigo50 As String = "Novo"
                    Dim Codigo52 As String = Navegacao.NifDaEmpresa
                    Dim Codigo51 As String = Navegacao.NomeEmpresa
                    Dim Codigo99 As Boolean = True

                    Dim Teste As Boolean = MultiEmpresa.GRAVAR_REGISTO(rodapeConexao.Text, Codigo99, Codigo50, Codigo51, Codigo52)

                    ' Success is silent, and the load goes straight on to listing.
                    If Teste = True Then

                    Else

                        Dim alerta As String

                        alerta = "O ficheiro de configuração de Empresas foi gerado. mAS 1ª primeira empresa não foi registada"

                        MessageBox.Show(alerta, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End If

                Else

                    MessageBox.Show("Falha ao Criar a tabela!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            Else

                MessageBox.Show("Falha ao Criar a DB de configuração", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End If

        Else

            'Base Existente... Abrir normalmente

        End If

    End Sub


    ''' <summary>
    ''' Both checks are evaluated every time, and the save button is enabled only when both the name
    ''' and the NIF pass. The returned result lets the Enter key in the NIF field decide whether to
    ''' save.
    ''' </summary>
    Private Function VALIDAR_FORMULARIO() As Boolean

        Dim nomeEmpresa As Boolean = Validar.NomeDeEmpresa(textoNomeEmpresa.Text)
        Dim nifEmpresa As Boolean = Validar.NUMERO_DE_CONTRIBUINTE_GERAL(textoNifDaEmpresa.Text)


        Dim Validacao As Boolean = nomeEmpresa And nifEmpresa

        If Validacao Then

            botaoGravar.Enabled = True

            legendaValidacao.Text = ""
            legendaValidacao.Visible = False

        Else

            botaoGravar.Enabled = False

            legendaValidacao.Text = "O NIF ou o nome da empresa é inválido!"
            legendaValidacao.Visible = True

        End If

        Return Validacao


    End Function

    ''' <summary>
    ''' The configuration database must exist before LISTAR_TODOS_REGISTO reads from it, hence this
    ''' order.
    ''' </summary>
    Private Sub FrmInstalacaoMulti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CONTROLAR_EXISTENCIA_DA_BASE_DE_DADOS_CONFIG()

        LISTAR_TODOS_REGISTO()

    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()

    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    ''' <summary>
    ''' Button1 and botaoDesactivar2 run the same action, as do Button2 and botaoTornarPadrao2, and
    ''' botaoNovo and botaoAdicionar2.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ACTIVAR_OU_DESACTIVAR()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    ''' <summary>
    ''' The fields are not cleared here. PREPARAR_PARA_NOVO_REGISTO clears them for a new record,
    ''' and BUSCAR_E_ESCREVER overwrites them on edit.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

    ''' <summary>
    ''' Validation runs on every change, so the button and the legend always match the current text.
    ''' </summary>
    Private Sub textoNomeEmpresa_TextChanged(sender As Object, e As EventArgs) Handles textoNomeEmpresa.TextChanged
        VALIDAR_FORMULARIO()
    End Sub

    Private Sub textoNifDaEmpresa_TextChanged(sender As Object, e As EventArgs) Handles textoNifDaEmpresa.TextChanged
        VALIDAR_FORMULARIO()
    End Sub

    Private Sub botaoAdicionar2_Click(sender As Object, e As EventArgs) Handles botaoAdicionar2.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar2_Click(sender As Object, e As EventArgs) Handles botaoEditar2.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub botaoDesactivar2_Click(sender As Object, e As EventArgs) Handles botaoDesactivar2.Click
        ACTIVAR_OU_DESACTIVAR()
    End Sub

    Private Sub botaoTornarPadrao2_Click(sender As Object, e As EventArgs) Handles botaoTornarPadrao2.Click
        TORNAR_PADRAO()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TORNAR_PADRAO()
    End Sub

    ''' <summary>
    ''' A double-click on any cell edits whichever row is selected, through the same
    ''' single-selection check.
    ''' </summary>
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick

        EDITAR_ESTE_REGISTO()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ControladorDeCaixa.REINICIAR_DO_APLICATIVO()

    End Sub

    Private Sub textoNomeEmpresa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoNomeEmpresa.KeyPress

        ' Enter in the name field only moves the focus and never saves.
        If e.KeyChar = vbCr Then

            'Ir para o campo seguinte
            textoNifDaEmpresa.Focus()


        End If

    End Sub

    Private Sub textoNifDaEmpresa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles textoNifDaEmpresa.KeyPress

        If e.KeyChar = vbCr Then

            ' Validation runs first here because GRAVAR does not check the fields itself. When it
            ' fails, only the legend changes.
            If VALIDAR_FORMULARIO() Then

                GRAVAR()


            End If


        End If

    End Sub

End Class
