Imports System.Data.OleDb
Imports Torvalor.JalviZa

''' <summary>
''' Registers or edits a client (tb01Clientes) through ClienteDaqui.ADICIONAR: rodapeCodigoCliente
''' holds "Novo" or the code to edit. FrmFornecedor is the same form for suppliers.
''' </summary>
Public Class FrmCliente

    Protected Overridable ReadOnly Property EhFornecedor As Boolean
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property StConexao As String
        Get
            Return Navegacao.BUSCAR_STRING_DE_CONEXAO()
        End Get
    End Property

    Private Sub LISTAR_CATEGORIAS()
        comboCategoria.Items.Clear()
        Dim Nomes As List(Of String) = If(EhFornecedor, FornecedorCategoria.LISTARNOMES_DE_CATEGORIAS(StConexao), ClienteCategoria.LISTARNOMES_DE_CATEGORIAS(StConexao))
        For Each Nome In Nomes
            comboCategoria.Items.Add(Nome)
        Next
        comboTipoContabilidade.Items.Clear()
        comboTipoContabilidade.Items.AddRange(New Object() {"N - Não organizada", "O - Organizada"})
    End Sub

    Private Sub CARREGAR_REGISTO(Codigo50 As String)
        Dim Registo As Object
        If EhFornecedor Then
            Registo = FornecedorDaqui.BUSCAR_UM_FORNECEDOR_POR_CODIGO(StConexao, Codigo50)
        Else
            Registo = ClienteDaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(StConexao, Codigo50)
        End If
        textoNome.Text = Registo.Nome_Cliente
        textoNIF.Text = Registo.NIF
        textoTelefone1.Text = Registo.Telefone1
        textoTelefone2.Text = Registo.Telefone2
        textoEmail.Text = Registo.Email
        textoEndereco.Text = Registo.Endereco
        textoCidade.Text = Registo.NomeCidade
        textoSite.Text = Registo.Site
        textoLimiteDeCredito.Text = Registo.LimiteDeCredito
        textoComentario.Text = Registo.Comentario
        comboCategoria.Text = Registo.NomeCategoria
        comboTipoContabilidade.SelectedIndex = If(Registo.TipoContabilidade = "O", 1, 0)
    End Sub

    ''' <summary>
    ''' The default territory (FrmTeritorioPadrao's preferences) of a new record, as codes.
    ''' </summary>
    Private Function BUSCAR_TERRITORIO_PADRAO() As String()
        Dim NomePais As String = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(StConexao, "NomePaisPadrao")
        Dim NomeProvincia As String = ProcuradorDePreferencias.BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(StConexao, "NomeProvinciaPadrao")
        Dim Pais As String = LER_CODIGO("SELECT CodigoPais FROM Tb00Paises WHERE Designacao = ?", NomePais)
        Dim Provincia As String = LER_CODIGO("SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao = ?", NomeProvincia)
        Dim Municipio As String = LER_CODIGO("SELECT CodigoMunicipio FROM Tb00Municipios WHERE CodigoProvincia = ? ORDER BY Numeracao", Provincia)
        Return New String() {Pais, Provincia, Municipio}
    End Function

    Private Function LER_CODIGO(Sql50 As String, Valor50 As String) As String
        Dim Conexao As New OleDbConnection(StConexao)
        Dim Comando As New OleDbCommand(Sql50, Conexao)
        Comando.Parameters.AddWithValue("?", If(Valor50, ""))
        Conexao.Open()
        Dim Codigo As Object = Comando.ExecuteScalar()
        Conexao.Close()
        Return If(Codigo Is Nothing OrElse IsDBNull(Codigo), "0", Codigo.ToString)
    End Function

    ''' <summary>
    ''' With the NIF service handed by the caller, asks it for the NIF: any HTTP error in reply (which
    ''' ConsultaDeNif tags "API": an unknown NIF, but also refused credentials or a fault of the service)
    ''' refuses it; with no answer (no network), the NIF's form alone counts.
    ''' </summary>
    Private Function NIF_RECUSADO_PELA_AGT() As Boolean
        If rodapeaPInif.Text = "Vazio" Then Return False
        Dim Resposta As String = FacturacaoElectronica.ConsultaDeNif.ConsultarNIF(rodapeaPInif.Text, "NIF", Trim(textoNIF.Text), rodapeUsernamePortal.Text, rodapeSenha.Text)
        Return FacturacaoElectronica.ConsultaDeNif.CONVERTER_JSON_PARA_CONSULTA_NIF(Resposta).numeroNIF = "API"
    End Function

    Private Function VALIDAR() As Boolean
        Dim Mensagem As String = ""
        If Trim(textoNome.Text) = "" Then
            Mensagem = "Por favor, informe o nome!"
        ElseIf comboCategoria.Text = "" Then
            Mensagem = "Por favor, seleccione a categoria!"
        ElseIf Not Torvalor.JalviZa.Validar.NUMERO_DE_CONTRIBUINTE_GERAL(Trim(textoNIF.Text)) Then
            Mensagem = "O NIF não é válido!"
        ElseIf NIF_RECUSADO_PELA_AGT() Then
            Mensagem = "O NIF não foi encontrado na AGT!"
        ElseIf Trim(textoLimiteDeCredito.Text) <> "" And Not IsNumeric(textoLimiteDeCredito.Text) Then
            Mensagem = "O limite de crédito deve ser um número!"
        End If
        legendaValidacao.ForeColor = Color.Red
        legendaValidacao.Text = Mensagem
        Return Mensagem = ""
    End Function

    Private Sub GRAVAR()
        If Not VALIDAR() Then Exit Sub
        Dim Novo As Boolean = UCase(rodapeCodigoCliente.Text) = "NOVO"
        Dim Registo As Object
        If EhFornecedor Then
            Registo = If(Novo, New FornecedorDaqui, FornecedorDaqui.BUSCAR_UM_FORNECEDOR_POR_CODIGO(StConexao, rodapeCodigoCliente.Text))
            Registo.Codigo_Categoria = New FornecedorCategoria().BUSCAR_CODIGO_DE_UMA_CATEGORIA_DE_CLIENTES(StConexao, comboCategoria.Text)
        Else
            Registo = If(Novo, New ClienteDaqui, ClienteDaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(StConexao, rodapeCodigoCliente.Text))
            Registo.Codigo_Categoria = ClienteCategoria.BUSCAR_CODIGO_DE_UMA_CATEGORIA_DE_CLIENTES(StConexao, comboCategoria.Text)
        End If
        If Novo Then
            Dim Territorio As String() = BUSCAR_TERRITORIO_PADRAO()
            Registo.CodigoPais = Territorio(0)
            Registo.CodigoProvincia = Territorio(1)
            Registo.CodigoMunicipio = Territorio(2)
            Registo.CanalDeNotificacao = "Email"
            Registo.GeneroDoCliente = "Empresa"
        End If
        Registo.Codigo_Cliente = rodapeCodigoCliente.Text
        Registo.Nome_Cliente = Trim(textoNome.Text)
        Registo.NIF = Trim(textoNIF.Text)
        Registo.Telefone1 = textoTelefone1.Text
        Registo.Telefone2 = textoTelefone2.Text
        Registo.Email = textoEmail.Text
        Registo.Endereco = textoEndereco.Text
        Registo.NomeCidade = textoCidade.Text
        Registo.NomeMunicipio = textoCidade.Text
        Registo.EnderecoDeFacturacao = textoEndereco.Text
        Registo.EnderecoDeExpedicao = textoEndereco.Text
        Registo.Site = textoSite.Text
        Registo.LimiteDeCredito = If(Trim(textoLimiteDeCredito.Text) = "", "0", textoLimiteDeCredito.Text)
        Registo.Comentario = textoComentario.Text
        Registo.TipoContabilidade = Microsoft.VisualBasic.Left(comboTipoContabilidade.Text & "N", 1)

        Dim Codigo As String = If(EhFornecedor, FornecedorDaqui.ADICIONAR(StConexao, Registo), ClienteDaqui.ADICIONAR(StConexao, Registo))
        If UCase(Codigo) <> "VAZIO" Then
            MessageBox.Show("OS DADOS FORAM GRAVADOS COM SUCESSO!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            rodapeCodigoCliente.Text = Codigo
            Me.Close()
        Else
            MessageBox.Show("Não foi possível gravar os dados!", "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub FrmCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_CATEGORIAS()
        comboTipoContabilidade.SelectedIndex = 0
        If UCase(rodapeCodigoCliente.Text) <> "NOVO" Then CARREGAR_REGISTO(rodapeCodigoCliente.Text)
    End Sub

    Private Sub botaoGravar_Click(sender As Object, e As EventArgs) Handles botaoGravar.Click
        GRAVAR()
    End Sub

    Private Sub botaoCancelar_Click(sender As Object, e As EventArgs) Handles botaoCancelar.Click
        Me.Close()
    End Sub
End Class
