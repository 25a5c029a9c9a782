''' <summary>
''' Works out a markup percentage from a rounded sale price and saves it. Picking a rounding level
''' in ComboBox1 rounds the footer sale price and writes it to textoPrecoDevenda. It then recomputes
''' the markup over the footer cost price. rodapeTaxa keeps the raw percentage and textoTaxa shows
''' it formatted. Saving needs a level to have been picked first, because only that path puts a
''' number into rodapeTaxa.
''' </summary>
Public Class FrmArredondamentoDePrecos
    Private Sub CONCLUIR_E_GRAVAR()
        Dim novaTaxa As Double = 0
        Dim stringDeConexao As String
        ' ja gravou 1 vez ? 
        If IsNumeric(rodapeTaxa.Text) Then
            novaTaxa = rodapeTaxa.Text
        Else
            ' Until a rounding level is picked this still holds "Vazio", so nothing is saved.
            MessageBox.Show("Seleccione o arredondamento")
            Exit Sub
        End If

        stringDeConexao = rodapeStringDeConexao.Text
        ' The value sent is a percentage such as 25, not 0.25. Only a False return shows a
        ' message.
        If Precos1.ACTUALIZAR_DOUBLE_DO_MOMENTO(stringDeConexao, novaTaxa) Then
        Else
            MessageBox.Show("Falha ao gravar")
        End If

        ' The form closes whether or not the save succeeded.
        Me.Close()
    End Sub

    Private Sub CARREGAR_DADOS_INICIAIS()

    End Sub
    Private Sub FrmDefinidorDeTaxaDePrecos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' CARREGAR_DADOS_INICIAIS has no statements, so loading changes no field.
        CARREGAR_DADOS_INICIAIS()

    End Sub
    Private Sub CALCULAR_PRECOS()
        'Com o preco de custo e com com o preco de venda
        'devemos obter a taxa
        Dim valorFinaldaNovaTaxa As Double = 0
        Dim dif As Double = 0
        Dim precoCusto As Double = 0
        Dim novaTaxa As Double = 0
        Dim precoVenda As Double = 0
        If IsNumeric(rodapePrecoDeCusto.Text) Then
            precoCusto = rodapePrecoDeCusto.Text
        End If
        ' This reads the rounded price written by CALCULAR_ARREDONDAMENTO, not the unrounded
        ' footer price.
        If IsNumeric(textoPrecoDevenda.Text) Then
            precoVenda = textoPrecoDevenda.Text
        End If
        ' A cost that is zero or not numeric would divide by zero. Resetting rodapeTaxa to "Vazio"
        ' makes saving refuse.
        If precoCusto = 0 Then
            rodapeTaxa.Text = "Vazio"
            textoTaxa.Text = ""
            Exit Sub
        End If
        dif = precoVenda - precoCusto
        ' Example: cost 800, sale 1000 gives 200 / 800 = 0.25, shown as 25%.
        novaTaxa = dif / precoCusto
        valorFinaldaNovaTaxa = novaTaxa * 100
        ' rodapeTaxa holds the unformatted number so the IsNumeric check in CONCLUIR_E_GRAVAR
        ' accepts it.
        rodapeTaxa.Text = valorFinaldaNovaTaxa
        textoTaxa.Text = Converter.COLOCAR_NO_FORMATO_CLIENTE(valorFinaldaNovaTaxa, True, "%", 4)


    End Sub
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        CONCLUIR_E_GRAVAR()
    End Sub
    Private Sub CALCULAR_ARREDONDAMENTO()
        Dim arredondamento As Double
        Dim taxaIva As Double = 0
        If IsNumeric(rodapeTaxaIva.Text) Then
            taxaIva = rodapeTaxaIva.Text
        End If
        Dim precoSemArredondamento As Double = 0
        If IsNumeric(rodapePrecoDevenda.Text) Then
            precoSemArredondamento = rodapePrecoDevenda.Text
        End If

        ' The combo's text is passed as the rounding level.
        arredondamento = Numeros.ARREDONDAR_TUDO_POR_DEFEITO(precoSemArredondamento, ComboBox1.Text)
        textoPrecoDevenda.Text = arredondamento
        CALCULAR_PRECOS()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Each new selection reruns rounding and the markup, so the last pick is what gets saved.
        CALCULAR_ARREDONDAMENTO()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        ' Cancel closes the form without saving.
        Me.Close()
    End Sub
End Class
