''' <summary>
''' Gestão dos municípios de uma província (ou de todas). O chamador preenche rodapeStringDeConexao
''' e rodapeCodigoProvinciaEmGestao antes de mostrar o formulário, como em FrmProvincias19.
''' </summary>
Public Class FrmMunicipios

    Private Sub LISTAR_TODOS_REGISTO()
        Dim Tbl As New Municipio(rodapeStringDeConexao.Text)
        Tabela.Rows.Clear()
        For Each Item In Tbl.LISTAR_MUNICIPIOS_DESTA_PROVINCIA(rodapeCodigoProvinciaEmGestao.Text)
            Dim Numero6 As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Item.NumeroOrdem, 2)
            Tabela.Rows.Add(Numero6, Item.CodigoMunicipio, Item.Designacao, Item.NomeProvincia, If(Item.EhCapital, "Sim", "Não"))
        Next
        Tabela.ClearSelection()
    End Sub

    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        contentorCentralCONTEUDO.Visible = Codigo50
        contentorTOPO.Visible = Not (Codigo50)
    End Sub

    Private Sub GRAVAR()
        Dim Tbl As New Municipio(rodapeStringDeConexao.Text)
        Dim Provincia As New Provincia27(rodapeStringDeConexao.Text)
        Dim CodigoProvincia9 = Provincia.BUSCAR_CODIGO_POR_DESIGNACAO(comboProvincia.Text)
        Dim Gravado As Boolean
        If UCase(rodapeCodigoMunicipio.Text) = "NOVO" Then
            Gravado = Tbl.ADICIONAR(CodigoProvincia9, textoDesignacao.Text, selectorCapital.Checked).Length > 1
        Else
            Gravado = Tbl.ACTUALIZA(rodapeCodigoMunicipio.Text, CodigoProvincia9, textoDesignacao.Text, selectorCapital.Checked)
        End If
        If Gravado Then
            MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MOSTRAR_ESCONDER(False)
            LISTAR_TODOS_REGISTO()
        Else
            MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub EDITAR_ESTE_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Tbl As New Municipio(rodapeStringDeConexao.Text)
            Dim Registo = Tbl.BUSCAR(CType(Tabela.SelectedRows(0).Cells(1).Value, String))
            rodapeCodigoMunicipio.Text = Registo.CodigoMunicipio
            comboProvincia.Text = Registo.NomeProvincia
            textoDesignacao.Text = Registo.Designacao
            selectorCapital.Checked = Registo.EhCapital
            MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub EXCLUIR_REGISTO()
        If Tabela.SelectedRows.Count = 1 Then
            Dim Tbl As New Municipio(rodapeStringDeConexao.Text)
            If Tbl.EXCLUIR(CType(Tabela.SelectedRows(0).Cells(1).Value, String)) Then
                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            LISTAR_TODOS_REGISTO()
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        rodapeCodigoMunicipio.Text = "Novo"
        textoDesignacao.Text = ""
        selectorCapital.Checked = False
        MOSTRAR_ESCONDER(True)
    End Sub

    Private Sub FrmMunicipios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Provincia As New Provincia27(rodapeStringDeConexao.Text)
        comboProvincia.Items.AddRange(Provincia.LISTAR_TODOS_NOMES().ToArray())
        Dim CodigoProvincia5 = UCase(rodapeCodigoProvinciaEmGestao.Text)
        If CodigoProvincia5 <> "TODAS" And CodigoProvincia5 <> "TODOS" And CodigoProvincia5 <> "VAZIO" Then
            comboProvincia.Text = Provincia27.BUSCAR_DESIGNACAO_POR_CODIGO11(rodapeStringDeConexao.Text, rodapeCodigoProvinciaEmGestao.Text)
            comboProvincia.Enabled = False
        End If
        LISTAR_TODOS_REGISTO()
    End Sub

    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        PREPARAR_PARA_NOVO_REGISTO()
    End Sub

    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        EDITAR_ESTE_REGISTO()
    End Sub

    Private Sub botaoExcluir_Click(sender As Object, e As EventArgs) Handles botaoExcluir.Click
        EXCLUIR_REGISTO()
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        MOSTRAR_ESCONDER(False)
        Tabela.ClearSelection()
    End Sub

End Class
