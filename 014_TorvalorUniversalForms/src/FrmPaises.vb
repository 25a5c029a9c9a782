' Windows Forms screen for maintaining a list of countries: it fills a grid from Pais queries,
' lets the user add, edit or delete a country, and opens a provinces dialog for the selected one.
' MOSTRAR_ESCONDER switches between the list panel and the editing panel. State between steps
' lives in footer text boxes: the two connection strings, rodapeCodigoPais ("Novo" for an insert,
' otherwise the code being updated) and rodapeEstadoDoPais, the excluded flag that GRAVAR reads.
' While a name is typed, QUANDO_DIGITO_O_NOME_DO_PAIS checks it against a reference list of all
' countries, fills the ISO code and enables saving only for a recognised name not yet registered.
Imports Torvalor.Classes
Imports Torvalor.Classes.Numeros
Public Class FrmPaises
    ''' <summary>
    ''' Sets the text colour of the first six cells of each row from the value in column 5, the
    ''' ExcluidoEN value written by the listing methods: rows whose value reads False turn green and
    ''' the rest stay black. It has to run after the rows are added, so both listing methods call it
    ''' last; column 6, the province count, keeps its default colour.
    ''' </summary>
    Private Sub PINTAR_TABELA_INSERCAO()
        Dim Estilo As New Windows.Forms.DataGridViewCellStyle()
        Dim ESTADO As String
        Dim totalLinhas As Integer = Me.Tabela.Rows.Count
        Dim CodigoCor As System.Drawing.Color
        For linha As Integer = 0 To totalLinhas - 1
            ' The cell goes through Boolean first, so column 5 must hold something convertible to
            ' Boolean, such as the "True" or "False" text the listing methods write.
            ESTADO = CType(CType(Me.Tabela.Rows(linha).Cells(5).Value, Boolean), String)
            CodigoCor = System.Drawing.Color.Black
            If (ESTADO = False) Then
                CodigoCor = System.Drawing.Color.Green
            Else
                CodigoCor = System.Drawing.Color.Black
            End If
            Me.Tabela.Rows(linha).Cells(0).Style.ForeColor = CodigoCor
            Me.Tabela.Rows(linha).Cells(1).Style.ForeColor = CodigoCor
            Me.Tabela.Rows(linha).Cells(2).Style.ForeColor = CodigoCor
            Me.Tabela.Rows(linha).Cells(3).Style.ForeColor = CodigoCor
            Me.Tabela.Rows(linha).Cells(4).Style.ForeColor = CodigoCor
            Me.Tabela.Rows(linha).Cells(5).Style.ForeColor = CodigoCor
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds the grid from scratch with every country from Pais.LISTAR. Each row holds a running
    ''' number, code, designation, ISO code, status message, excluded flag and province count. The
    ''' count takes one extra query per country.
    ''' </summary>
    Private Sub LISTAR_TODOS_REGISTO()
        Dim ObjectoProvincias As New Provincia(Me.rodapeStringDeConexao.Text)
        Dim listaDePaises As New List(Of Pais)
        listaDePaises = Pais.LISTAR(Me.rodapeStringDeConexao.Text)
        With Me.Tabela
            .Rows.Clear()
            Dim Contador As Integer = 0
            For Each lista In listaDePaises
                Dim CodigoPais50 As String = lista.CodigoPais
                Dim CodigoISO50 As String = lista.CodigoISO
                Dim Designacao50 As String = lista.Designacao
                Dim ExcluidoEN50 As String = lista.ExcluidoEN
                Dim EstadoMensagem50 As String = lista.EstadoMensagem
                Dim TotalProvincias As Integer = Pais.QUANTAS_PROVINCIAS_TEM_ESTE_PAIS(Me.rodapeStringDeConexao.Text, CodigoPais50)
                ' A country with 4 provinces shows "(4)".
                Dim TotalProvinciasPainelcomParenteses As String = "(" & TotalProvincias & ")"
                Contador = Contador + 1
                ' The running number is turned into text by the imported helper, with 2 passed as
                ' the requested length.
                Dim CONT As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)
                .Rows.Add(CONT, CodigoPais50, Designacao50, CodigoISO50, EstadoMensagem50, ExcluidoEN50, TotalProvinciasPainelcomParenteses)
            Next
            ' No row stays selected after a reload, and edit, delete and provinces need exactly
            ' one selected row, so the user has to pick a row again.
            .ClearSelection()
            Call PINTAR_TABELA_INSERCAO()
        End With
    End Sub
    ''' <summary>
    ''' Same row layout as LISTAR_TODOS_REGISTO, but filtered through Pais.LISTAR_POR_NOME. The
    ''' layout must match because colouring, editing and deleting read columns 1 and 5 by index.
    ''' </summary>
    Private Sub LISTAR_REGISTOS_POR_NOME(Designacao50 As String)
        Dim ObjectoProvincias As New Provincia(Me.rodapeStringDeConexao.Text)
        Dim listaDePaises As New List(Of Pais)
        listaDePaises = Pais.LISTAR_POR_NOME(Me.rodapeStringDeConexao.Text, Designacao50)
        With Me.Tabela
            .Rows.Clear()
            Dim Contador As Integer = 0
            For Each lista In listaDePaises
                Dim CodigoPais50 As String = lista.CodigoPais
                Dim CodigoISO50 As String = lista.CodigoISO
                Dim Designacao51 As String = lista.Designacao
                Dim ExcluidoEN50 As String = lista.ExcluidoEN
                Dim EstadoMensagem50 As String = lista.EstadoMensagem
                Dim TotalProvincias As Integer = Pais.QUANTAS_PROVINCIAS_TEM_ESTE_PAIS(Me.rodapeStringDeConexao.Text, CodigoPais50)
                Dim TotalProvinciasPainelcomParenteses As String = "(" & TotalProvincias & ")"
                Contador = Contador + 1
                Dim CONT As String = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contador, 2)
                .Rows.Add(CONT, CodigoPais50, Designacao51, CodigoISO50, EstadoMensagem50, ExcluidoEN50, TotalProvinciasPainelcomParenteses)
            Next
            .ClearSelection()
            Call PINTAR_TABELA_INSERCAO()
        End With
    End Sub

    ''' <summary>
    ''' Loads one country by code or ISO code into the edit fields and rodapeCodigoPais.
    ''' </summary>
    Private Sub BUSCAR_E_ESCREVER(ByVal Codigo50 As String)
        Dim Objecto As New Pais
        Objecto = Pais.BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(Me.rodapeStringDeConexao.Text, Codigo50)
        ' Setting the designation fires TextChanged, which reruns the name check and so also
        ' resets the ISO field, validation label, save button and excluded flag.
        Me.textoDesignacao.Text = Objecto.Designacao
        Me.textoCodigoISO.Text = Objecto.CodigoISO

        Me.rodapeCodigoPais.Text = Objecto.CodigoPais
    End Sub
    ''' <summary>
    ''' True shows the editing panel and hides the top panel; False does the reverse.
    ''' </summary>
    Private Sub MOSTRAR_ESCONDER(ByVal Codigo50 As Boolean)
        Me.contentorCentralCONTEUDO.Visible = Codigo50
        Me.contentorTOPO.Visible = Not Codigo50
    End Sub

    ''' <summary>
    ''' Picks insert or update from rodapeCodigoPais: "Novo" in any letter case means
    ''' Pais.ADICIONAR, and any other value is the code passed to Pais.ACTUALIZA. On success it
    ''' returns to the list and reloads it. On failure it stays in the editor so the data can be
    ''' saved again.
    ''' </summary>
    Private Sub GRAVAR()
        Dim Validado As Boolean = True
        If Validado = True Then
            Dim CodigoISO50 As String = Me.textoCodigoISO.Text
            Dim Designacao50 As String = Me.textoDesignacao.Text
            ' rodapeEstadoDoPais holds "True" or "False" text written by the name check or the ISO
            ' lookup, and VB converts it to Boolean here, so other text in that box would fail the
            ' conversion.
            Dim ExcluidoEN50 As Boolean = Me.rodapeEstadoDoPais.Text
            If UCase(Me.rodapeCodigoPais.Text) = "NOVO" Then
                Dim ObjectoCod As String = Pais.ADICIONAR(Me.rodapeStringDeConexao.Text, Designacao50, CodigoISO50, ExcluidoEN50)
                ' The insert counts as successful only when the returned string is longer than one
                ' character, so an empty or one-character result reports failure.
                If ObjectoCod.Length > 1 Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call MOSTRAR_ESCONDER(False) : Call LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Call MOSTRAR_ESCONDER(True)
                End If
            Else
                Dim ObjectoCod As Boolean = Pais.ACTUALIZA(Me.rodapeStringDeConexao.Text, Me.rodapeCodigoPais.Text, Designacao50, CodigoISO50, ExcluidoEN50)
                If ObjectoCod = True Then
                    MessageBox.Show("Registo Gravado com sucesso", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Call MOSTRAR_ESCONDER(False) : Call LISTAR_TODOS_REGISTO()
                Else
                    MessageBox.Show("Falha ao tenta gravar os dados", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Call MOSTRAR_ESCONDER(True)
                End If
            End If
        Else
            MessageBox.Show("Por favor preencha correctamento o formulário", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Gives both adjustment containers the search container's background colour.
    ''' </summary>
    Private Sub PREPARAR_AMBIENTE()
        Me.contentorAjustePesquisa1.BackColor = Me.contentorPesquisa.BackColor
        Me.contentorAjustePesquisa2.BackColor = Me.contentorPesquisa.BackColor
    End Sub

    ''' <summary>
    ''' The listing reads rodapeStringDeConexao.Text, so that box has to hold the connection string
    ''' by the time the form loads.
    ''' </summary>
    Private Sub FrmInsercaoDoisAnalisados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call PREPARAR_AMBIENTE()
        Call LISTAR_TODOS_REGISTO()
    End Sub
    ''' <summary>
    ''' Works only with exactly one selected row and takes the country code from column 1.
    ''' </summary>
    Private Sub EDITAR_ESTE_REGISTO()
        If Me.Tabela.SelectedRows.Count = 1 Then
            Dim CodigoGeral As String = Me.Tabela.SelectedRows(0).Cells(1).Value
            Call BUSCAR_E_ESCREVER(CodigoGeral)
            ' Overwrites the code BUSCAR_E_ESCREVER wrote with the grid's code, so GRAVAR runs in
            ' update mode with this key.
            Me.rodapeCodigoPais.Text = CodigoGeral
            Call MOSTRAR_ESCONDER(True)
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the single selected country through Pais.EXCLUIR and reloads the grid on success and
    ''' on failure alike.
    ''' </summary>
    Private Sub EXCLUIR_REGISTO()
        If Me.Tabela.SelectedRows.Count = 1 Then
            Dim CodigoGeral As String = Me.Tabela.SelectedRows(0).Cells(1).Value
            Dim ObjectoCod As Boolean = Pais.EXCLUIR(Me.rodapeStringDeConexao.Text, CodigoGeral)
            If ObjectoCod = True Then
                MessageBox.Show("O registo foi excluído com sucesso!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Call LISTAR_TODOS_REGISTO()
            Else
                MessageBox.Show("Falha ao tentar excluir o registo!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Call LISTAR_TODOS_REGISTO()
            End If
        Else
            MessageBox.Show("Por favor, seleccione um registo", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub itemNovo_Click(sender As Object, e As EventArgs) Handles itemNovo.Click
        Call PREPARAR_PARA_NOVO_REGISTO()
    End Sub
    ''' <summary>
    ''' Clearing textoDesignacao fires TextChanged, so the name check runs on empty text too. Save
    ''' stays disabled until that check accepts a name, and "Novo" marks the next save as an insert.
    ''' </summary>
    Private Sub PREPARAR_PARA_NOVO_REGISTO()
        Call MOSTRAR_ESCONDER(True)
        Me.textoDesignacao.Text = ""
        Me.textoCodigoISO.Text = ""
        Me.botaoGravar.Enabled = False
        Me.rodapeCodigoPais.Text = "Novo"
    End Sub
    Private Sub botaoNovo_Click(sender As Object, e As EventArgs) Handles botaoNovo.Click
        Call PREPARAR_PARA_NOVO_REGISTO()
    End Sub
    Private Sub botaoEditar_Click(sender As Object, e As EventArgs) Handles botaoEditar.Click
        Call EDITAR_ESTE_REGISTO()
    End Sub
    Private Sub Tabela_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Tabela.CellDoubleClick
        Call EDITAR_ESTE_REGISTO()
    End Sub
    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        Call GRAVAR()
    End Sub
    ''' <summary>
    ''' Goes back to the list without saving; the editor fields keep their values until the next new
    ''' or edit.
    ''' </summary>
    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Call MOSTRAR_ESCONDER(False)
        Me.Tabela.ClearSelection()
    End Sub
    ''' <summary>
    ''' Button1 deletes the selected row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call EXCLUIR_REGISTO()
    End Sub
    ''' <summary>
    ''' The grid is refiltered on every keystroke, and the current text, empty or not, is passed to
    ''' LISTAR_POR_NOME.
    ''' </summary>
    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged
        Call LISTAR_REGISTOS_POR_NOME(Me.textoPesquisa.Text)
    End Sub
    Private Sub botaoPesquisa_Click(sender As Object, e As EventArgs) Handles botaoPesquisa.Click
        Call LISTAR_REGISTOS_POR_NOME(Me.textoPesquisa.Text)
    End Sub
    Private Sub textoDesignacao_Enter(sender As Object, e As EventArgs) Handles textoDesignacao.Enter
    End Sub

    Private Sub textoDesignacao_Leave(sender As Object, e As EventArgs) Handles textoDesignacao.Leave
        If Me.textoDesignacao.Text = "" Then
        End If
    End Sub

    ''' <summary>
    ''' Three outcomes. A name known in the reference list and not yet registered fills the ISO
    ''' code, hides the label, shows black text and enables save. A known name that is already
    ''' registered fills the ISO code, shows a blue warning and disables save. An unknown name
    ''' clears the ISO code, shows red text and the ISO lookup link, disables save and sets the
    ''' excluded flag to False.
    ''' </summary>
    Private Sub QUANDO_DIGITO_O_NOME_DO_PAIS()
        Dim NomeEscrito As String = Me.textoDesignacao.Text
        Dim ConexaoTodosPaises As String = Me.rodapeStringDeConexao.Text
        Dim ConexaoBdPais As String = Me.rodapeStringDeConexaoBDPais.Text
        Dim ObjectoCod As Boolean = TodosPaises.EXISTE_UM_PAIS_COM_ESTE_NOME(ConexaoBdPais, NomeEscrito)
        If ObjectoCod = True Then
            Dim IsoICorrespondente As String = TodosPaises.BUSCAR_CODIGO_POR_DESIGNACAO(ConexaoBdPais, NomeEscrito)
            Dim JaExistePais As Boolean = Pais.EXISTE_UM_PAIS_COM_ESTE_NOME(ConexaoTodosPaises, NomeEscrito)
            Dim Excluido As Boolean = TodosPaises.ESTE_PAIS_GERAL_ESTA_EXCLUIDO(ConexaoBdPais, IsoICorrespondente)
            If JaExistePais = False Then
                Me.textoCodigoISO.Text = IsoICorrespondente
                Me.legendaValidacao.Visible = False
                Me.legendaValidacao.Text = "O país é reconhecido"
                Me.textoDesignacao.ForeColor = System.Drawing.Color.Black
                Me.botaoBuscarPorCodigoIso.Visible = False
                Me.botaoGravar.Enabled = True
                ' The Boolean becomes "True" or "False" text here, which GRAVAR converts back.
                Me.rodapeEstadoDoPais.Text = Excluido
            Else
                Me.textoCodigoISO.Text = IsoICorrespondente
                Me.legendaValidacao.Visible = True
                Me.legendaValidacao.Text = "Este país já está registado"
                Me.textoDesignacao.ForeColor = System.Drawing.Color.Blue
                Me.botaoBuscarPorCodigoIso.Visible = False
                Me.botaoGravar.Enabled = False
                Me.rodapeEstadoDoPais.Text = Excluido
            End If
        Else
            Dim IsoICorrespondente As String = ""
            Me.textoCodigoISO.Text = IsoICorrespondente
            Me.legendaValidacao.Visible = True
            Me.legendaValidacao.Text = "Não conseguimos reconhecer este país"
            Me.textoDesignacao.ForeColor = System.Drawing.Color.Red
            Me.botaoBuscarPorCodigoIso.Visible = True
            Me.botaoGravar.Enabled = False
            Me.rodapeEstadoDoPais.Text = False
        End If
    End Sub
    Private Sub textoDesignacao_TextChanged(sender As Object, e As EventArgs) Handles textoDesignacao.TextChanged
        Call QUANDO_DIGITO_O_NOME_DO_PAIS()
    End Sub

    ''' <summary>
    ''' Asks for an ISO code and, if the reference list knows it, writes the matching designation
    ''' into textoDesignacao. That fires TextChanged, so the name check then sets the ISO field,
    ''' save button and excluded flag. An unknown code or any exception writes "-" instead, but
    ''' TextChanged fires only if the text actually changes.
    ''' </summary>
    Private Sub botaoBuscarPorCodigoIso_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles botaoBuscarPorCodigoIso.LinkClicked
        Dim ResultadoNome As String = "-"
        Dim RECEBER As String
        Try
            RECEBER = InputBox("INFORME O CÔDIGO ISO:")
            Dim ValorEx As String = Me.textoDesignacao.Text
            Dim ConexaoBdPais As String = Me.rodapeStringDeConexaoBDPais.Text
            Dim ObjectoCod As Boolean = TodosPaises.EXISTE_UM_PAIS_COM_ESTE_CODIGO_ISO(ConexaoBdPais, RECEBER)
            ' Starts the flag at True and replaces it with the reference list's flag only when the
            ' code is found.
            Me.rodapeEstadoDoPais.Text = True
            If ObjectoCod = True Then
                ResultadoNome = TodosPaises.BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(ConexaoBdPais, RECEBER)
                Dim Excluido As Boolean = TodosPaises.ESTE_PAIS_GERAL_ESTA_EXCLUIDO(ConexaoBdPais, RECEBER)
                Me.rodapeEstadoDoPais.Text = Excluido
            End If
        Catch ex As Exception
            ResultadoNome = "-"
        End Try
        Me.textoDesignacao.Text = ResultadoNome
    End Sub

    ''' <summary>
    ''' Opens FrmProvincias19 as a modal dialog for the selected country. The connection string and
    ''' country code are passed through its footer boxes before ShowDialog, and the form is disposed
    ''' once closed. The grid is not reloaded afterwards, so the province counts stay as they were
    ''' at the last listing.
    ''' </summary>
    Private Sub IR_PARA_PROVINCIAS_DESTE_PAIS()
        If Me.Tabela.SelectedRows.Count = 1 Then
            Dim CodigoGeral As String = Me.Tabela.SelectedRows(0).Cells(1).Value
            Dim Provincias As New FrmProvincias19
            Provincias.rodapeStringDeConexao.Text = Me.rodapeStringDeConexao.Text
            Provincias.rodapeCodigoPaisEmGestao.Text = CodigoGeral
            Provincias.ShowDialog()
            Provincias.Dispose()
        Else
            MessageBox.Show("Por favor, seleccione um país, para gerir as suas províncias!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    Private Sub botaoGerirProvincias2_Click(sender As Object, e As EventArgs) Handles botaoGerirProvincias2.Click
        Call IR_PARA_PROVINCIAS_DESTE_PAIS()
    End Sub

    Private Sub botaoGerirProvincias1_Click(sender As Object, e As EventArgs) Handles botaoGerirProvincias1.Click
        Call IR_PARA_PROVINCIAS_DESTE_PAIS()
    End Sub


End Class
