''' <summary>
''' Fills a list box with every numbering returned by UpDateVariaveis.LISTAR_TODAS_NUMERACOES, then
''' uses three timers in sequence to process them. The start timer fires once and enables the
''' processing timer. On each tick, the processing timer takes the next list entry, fetches its
''' record and passes the record's table, name and value to ADICIONAR1, using the connection string
''' shown in the footer. Once every entry is done, the stop timer closes the form. Two counters
''' carry the position and total between the load and the ticks.
''' </summary>
Public Class FrmUpDateVariaveis
    'ESTA FORMA FOI PARA ACTUALIZAR AS VARIAVEIS STRING NA BASE DE DADOS
    Dim Totalmente80 As Integer = 0
    ''' <summary>
    ''' Zero-based index of the next list entry to process; it also serves as the count of entries
    ''' already done.
    ''' </summary>
    Dim Total_actual80 As Integer = 0
    Dim ListaDeNumeros80 As List(Of Numeros)

    Private Sub RESOLVER_PROBLEMA_DESTA_VARIAVEL()

    End Sub
    Private Sub PINTAR_TABELA_INSERCAO()

    End Sub


    Private Sub LISTAR_TODOS_REGISTO()
        Dim StringDeConexao As String = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL
        Dim StringDeConexaoAmostradadaNoRodape As String = rodapeStringDeConexao.Text

        Dim ListaDeNumeracoes As New List(Of Integer)
        ListaDeNumeracoes = UpDateVariaveis.LISTAR_TODAS_NUMERACOES()

        Dim numeracao As Integer = 0

        ListBox1.Items.Clear()
        '-------------------------------------------------------------------------------------------------------------
        '---------------------------------A resolução começa aqui-----------------------------------------------------
        '-------------------------------------------------------------------------------------------------------------

        Dim Ordem As Integer = 0
        ' Ordem ends equal to the number of items added, so the footer and Totalmente80 both hold
        ' that count.
        For Each numeracao In ListaDeNumeracoes
            ListBox1.Items.Add(numeracao)
            Ordem = Ordem + 1
        Next
        Totalmente80 = Ordem
        rodapeTotalErros.Text = Ordem

        '-------------------------------------------------------------------------------------------------------------
        '---------------------------------------Fim da resolução------------------------------------------------------
        '-------------------------------------------------------------------------------------------------------------        
        PINTAR_TABELA_INSERCAO()

    End Sub

    Private Sub CARREGAR_DADOS_INICIAIS()

    End Sub

    ''' <summary>
    ''' The list must be filled before the start timer is enabled, so the first processing tick
    ''' already knows the total.
    ''' </summary>
    Private Sub FrmDancoDeDados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.None
        CARREGAR_DADOS_INICIAIS()
        LISTAR_TODOS_REGISTO()

        TempoDeIniciar.Enabled = True
    End Sub

    ''' <summary>
    ''' Posicao_da_Linha50 is a zero-based index into ListBox1. A failed insert only shows a
    ''' message, and the next tick still moves on to the next entry.
    ''' </summary>
    Private Sub RESOLVER_PROBLEMA_DE_UM(ByVal Posicao_da_Linha50 As Integer)

        Dim dado As New UpDateVariaveis
        dado = UpDateVariaveis.BUSCAR_REGISTO_POR_NUMERACAO(CInt(ListBox1.Items(Posicao_da_Linha50)))

        Dim Nome As String = dado.Nome
        Dim Valor As String = dado.Valor
        Dim NomeGrupo As String = dado.NomeGrupo
        Dim DescricaoGrupo As String = dado.DescricaoGrupo
        Dim Observacao As String = dado.Observacao
        Dim NomeTabela As String = dado.NomeTabela
        Dim StringDeConexao As String = rodapeStringDeConexao.Text
        Dim Verificacao As Boolean = UpDateVariaveis.ADICIONAR1(StringDeConexao, NomeTabela, Nome, Valor)
        If Verificacao = True Then

        Else
            Dim MensagemParaFrontend As String = "Falha ao adicionar o campo!"
            MessageBox.Show(MensagemParaFrontend, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub TempoResolucao_Tick(sender As Object, e As EventArgs) Handles TempoResolucao.Tick
        If Total_actual80 < Totalmente80 Then

            Dim Posicao_da_Linha50 As Integer
            ' The index is taken before the increment, so the first tick processes entry 0 and
            ' shows "1 de N".
            Posicao_da_Linha50 = Total_actual80
            Total_actual80 = Total_actual80 + 1
            ' VB "/" divides as floating point and the result is rounded into the Integer. With 3
            ' entries, the second tick gives 66.67, which becomes 67.
            Dim percentagemCirclePessoas As Integer = (Total_actual80 / Totalmente80) * 100

            RESOLVER_PROBLEMA_DE_UM(Posicao_da_Linha50)
            Label2.Text = Total_actual80 & " de " & rodapeTotalErros.Text
            legendaPercentagem.Text = percentagemCirclePessoas
            BunifuProgressBar1.Value = percentagemCirclePessoas

        Else
            Dim MensagemParaFrontend As String
            Dim grito As String = "Este é o registo nº " & Total_actual80 & ". No entanto, "
            Dim grito2 As String = "Temos apenas " & Totalmente80 & " registos"
            MensagemParaFrontend = grito & grito2

            ' When nothing is left (at once if the list is empty), processing stops and the stop
            ' timer closes the form on its next tick.
            TempoResolucao.Enabled = False
            TempoDeParar.Enabled = True

        End If
    End Sub


    Private Sub Tabela_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub TempoDeParar_Tick(sender As Object, e As EventArgs) Handles TempoDeParar.Tick
        TempoDeParar.Enabled = False
        Me.Close()
    End Sub

    Private Sub TempoDeIniciar_Tick(sender As Object, e As EventArgs) Handles TempoDeIniciar.Tick
        ' Disables itself so the hand-off to the processing timer happens only once.
        TempoDeIniciar.Enabled = False
        TempoResolucao.Enabled = True
    End Sub
End Class
