Imports FacturacaoElectronica

''' <summary>
''' The events of the company form, joined to the methods of F00Empresa1.Metodos.vb.
''' </summary>
Partial Public Class F00Empresa1

    ''' <summary>
    ''' Saves the company when every required field is valid; otherwise the validation legend
    ''' already tells what is missing and nothing is written. The first save also creates the
    ''' year's document series and marks the company as configured.
    ''' </summary>
    Private Sub GRAVAR()
        If VALIDAR_CAMPOS() = False Then Exit Sub

        Dim StringDeConexao As String = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        Dim JaFoiConfigurada As Boolean = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(StringDeConexao, "GERAL_EmpresaJaFoiConfigurada")

        If ACTUALIZAR_VARIAVEIS() And ACTUALIZAR_PREFERENCIAS_DA_FACTURA_DE_VENDA() Then
            If CBool(rodapeAlterouRegime.Text) Then MODIFICAR_REGIME_DO_IVA()
            If JaFoiConfigurada = False AndAlso CRIAR_NOVA_SERIE_DE_DOCUMENTOS(CStr(Now.Year)) Then
                ProcuradorDePreferencias.ACTUALIZAR_PREFERENCIA_booleana(StringDeConexao, "GERAL_EmpresaJaFoiConfigurada", True)
            End If
            CancelamentoManual80 = True
            Me.Close()
        Else
            MessageBox.Show("Não foi possível gravar os dados da empresa!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Picks an image file and stores it as a PNG in the company's photo folder under NomeDaFoto50.
    ''' </summary>
    Private Sub SELECCIONAR_IMAGEM(Imagem50 As PictureBox, NomeDaFoto50 As String)
        OpenFileDialog1.Filter = "Imagem PNG|*.png; *.jpg"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Imagem50.Load(OpenFileDialog1.FileName)
            Torvalor.JalviZa.Fotografia.SALVAR_UMA_IMAGEM_PNG_A_PARTIR_DE_UM_PICTURBOX(Imagem50, Navegacao.Pasta_de_Fotos_da_Empresa, NomeDaFoto50)
            VALIDAR_CAMPOS()
        End If
    End Sub

    Private Sub F00Empresa1_Load(sender As Object, e As EventArgs) Handles Me.Load
        LISTAR_paises()
        LISTAR_PROVINCIAS(comboPais.Text)
        LISTA_ACTIVIDADES_ECONOMICAS()
        BUSCAR_E_ESCREVER_PARAMETROS()
        LISTAR_CIDADES(comboProvincia.Text)
        If My.Computer.FileSystem.FileExists(Navegacao.CaminhoCompletoDoLogotipo80) Then
            PictureBox1.Load(Navegacao.CaminhoCompletoDoLogotipo80)
        End If
        VALIDAR_CAMPOS()
    End Sub

    ''' <summary>
    ''' Closing by the window's own button asks before the unsaved data is dropped.
    ''' </summary>
    Private Sub F00Empresa1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If CancelamentoManual80 = False Then
            Dim Resposta = MessageBox.Show("Deseja sair sem gravar os dados da empresa?", "Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            e.Cancel = (Resposta = DialogResult.No)
        End If
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        CancelamentoManual80 = True
        Me.Close()
    End Sub

    Private Sub botaoSeleccionar_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoSeleccionar.LinkClicked
        SELECCIONAR_IMAGEM(PictureBox1, "Logo")
    End Sub

    Private Sub botaoSeleccionar2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoSeleccionar2.LinkClicked
        SELECCIONAR_IMAGEM(PictureBox2, "Fundo")
    End Sub

    ''' <summary>
    ''' Checks the NIF with the program's rules; once the company is in e-invoicing, the tax
    ''' authority's NIF service is asked too and its answer shown, when it answers.
    ''' </summary>
    Private Sub botaoValidarNIF_Click(sender As Object, e As EventArgs) Handles botaoValidarNIF.Click
        If Validar.Num_ContribuinteEmpresarial(textoNIF.Text) Or Validar.Num_ContribuintePessoal(textoNIF.Text) Then
            legendavalidar.Text = "NIF válido"
            legendavalidar.ForeColor = Color.Green
            If Navegacao.EstamosNaFE Then
                Dim Resposta As String = ConsultaDeNif.ConsultarNIF(Navegacao.cyvatix.Caminho_ConsultaDeNIF, "NIF", textoNIF.Text, Navegacao.cyvatix.User80, Navegacao.cyvatix.Senha80)
                Dim DadoNIF As ConsultaDeNif = ConsultaDeNif.CONVERTER_JSON_PARA_CONSULTA_NIF(Resposta)
                If DadoNIF.numeroNIF = "API" Then
                    ' Any HTTP error in reply (ConsultaDeNif tags it "API": an unknown NIF, but also refused
                    ' credentials or a fault of the service) refuses the NIF, as FrmCliente does.
                    legendavalidar.Text = "O NIF não foi encontrado na AGT!"
                    legendavalidar.ForeColor = Color.Red
                ElseIf DadoNIF.numeroNIF <> "INTERNET" And DadoNIF.numeroNIF <> "ANGOGESTAO" Then
                    ' With no reply (tagged "INTERNET" or "ANGOGESTAO") the local verdict stands, as in FrmCliente.
                    legendavalidar.Text = DadoNIF.nome & " - " & DadoNIF.estadoContribuinte
                End If
            End If
        Else
            legendavalidar.Text = "NIF inválido"
            legendavalidar.ForeColor = Color.Red
        End If
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        LISTA_ACTIVIDADES_ECONOMICAS()
    End Sub

    Private Sub comboActividadeEconomica_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboActividadeEconomica.SelectedIndexChanged
        If comboActividadeEconomica.SelectedIndex < 0 Then Exit Sub
        Dim Aes As New ActividadesEconomicas(Navegacao.BUSCAR_STRING_DE_CONEXAO)
        rodapeCodigoCAE.Text = Aes.BUSCAR_CODIGO_DE_UMA_ACTIVIDADE(comboActividadeEconomica.Text)
        VALIDAR_CAMPOS()
    End Sub

    ''' <summary>
    ''' Only a choice made by the user marks the regime as changed; filling the form does not.
    ''' </summary>
    Private Sub comboRegime_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboRegime.SelectedIndexChanged
        If comboRegime.Focused Then rodapeAlterouRegime.Text = "True"
        VALIDAR_CAMPOS()
    End Sub

    ''' <summary>
    ''' The detailed address is not typed: it is the city, street and door number, as a client's is.
    ''' </summary>
    Private Sub ENDERECO_ALTERADO(sender As Object, e As EventArgs) Handles comboCidade.TextChanged, textoNomeDaRua.TextChanged, textoNumeroDaPorta.TextChanged
        textoEnderecoDetalhado.Text = ClienteDaqui.CRIAR_ENDERECO_COMPLETO(comboCidade.Text, textoNomeDaRua.Text, textoNumeroDaPorta.Text)
    End Sub

    Private Sub CAMPOS_ALTERADOS(sender As Object, e As EventArgs) Handles textoCodigoDaMoeda.SelectedIndexChanged, textoIdentificacaoEstabelecimento.SelectedIndexChanged,
            textoSistemaContabilistico.SelectedIndexChanged, textoEmail.TextChanged, textoFacebook.TextChanged, textoSite.TextChanged,
            textoTelefone1.TextChanged, textoTelefone2.TextChanged, textoTelefoneN.TextChanged
        VALIDAR_CAMPOS()
    End Sub
End Class
