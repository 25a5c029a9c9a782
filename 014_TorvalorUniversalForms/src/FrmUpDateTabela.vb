''' <summary>
''' Creates in the client database (rodapeStringDeConexao) each table of the local TabelasADD
''' catalogue that it lacks, with its default records, lists what it did, and marks the table as
''' existing.
''' </summary>
Public Class FrmUpDateTabela
    Inherits Form

    Public WithEvents rodapeStringDeConexao As New ToolStripStatusLabel("Vazio")
    Protected ReadOnly ListaDeResultados As New ListBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Actualização da base de dados"
        Size = New Size(520, 360)
        StartPosition = FormStartPosition.CenterParent
        Dim rodape As New StatusStrip
        rodape.Items.Add(rodapeStringDeConexao)
        rodapeStringDeConexao.Visible = False
        Controls.Add(ListaDeResultados)
        Controls.Add(rodape)
    End Sub

    Protected Overridable Sub ACTUALIZAR(ByVal StLocal50 As String, ByVal StRemota50 As String)
        For Each Tabela As TabelasUpDate In TabelasUpDate.LISTAR_TABELAS_NAO_EXISTENTES(StLocal50)
            Dim Criada As Boolean = TabelasUpDate.ESTA_TABELA_EXISTE_NO_BANCO_DE_DADOS(StRemota50, Tabela.NomeTabela) OrElse
                (TabelasUpDate.ADICIONAR_UMA_NOVA_TABELA(StRemota50, Tabela.CodigoSQLCriacao) AndAlso TabelasUpDate.ADICIONAR_N_REGISTOS(StRemota50, Tabela.CodigoSQLRegistosPadrao))
            If Criada Then TabelasUpDate.ACTUALIZAR_EXISTENCIA_DE_TABELA(StLocal50, Tabela.CodigoTabela, True)
            ListaDeResultados.Items.Add(Tabela.NomeTabela & ": " & If(Criada, "actualizada", "falhou"))
        Next
    End Sub

    Private Sub FrmUpDateTabela_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Cursor = Cursors.WaitCursor
        ACTUALIZAR(Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL(), rodapeStringDeConexao.Text)
        Cursor = Cursors.Default
    End Sub
End Class
