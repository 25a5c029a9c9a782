Imports System.Data.OleDb
Imports Torvalor.JalviZa

''' <summary>
''' The way into the sale screens (the licence members of Controlo are in Controlo.vb).
''' </summary>
Partial Public Class Controlo

    ''' <summary>
    ''' Opens the screen for the document type: FT, FR and PP go to FrmTelaVenda, NC to
    ''' FrmTelaDeNotaDeCredito against the sale IdVendaOriginal50 of tb03VendasMercadoria (products,
    ''' and the services sold from the SERVIÇOS menu), or, for a service item ("S") whose sale is not
    ''' there, to FrmTelaDeNC against that service invoice of tb011VendasServicos. As with receipts,
    ''' an open sale is resumed first, and nothing is issued without an open shift and a valid series.
    ''' </summary>
    Public Shared Sub IR_PARA_TELA_DE_VENDA(TipoItem50 As String, TipoDocumento50 As String, CodigoDocumentoOrigem50 As String, IdVendaOriginal50 As String)
        Dim VendaPorConcluir As String = UCase(VendaAberta.BUSCAR_CODIGO_VENDA_ABERTA())
        If VendaPorConcluir <> "VAZIO" Then
            Dim Pergunta As String = "NOTAMOS QUE EXISTE UMA FACTURA ABERTA!" & vbCrLf & "Por favor, cancelar ou concluí-la primeiro." & vbCrLf & vbCrLf & "Deseja abrir e concluí-la?"
            If MessageBox.Show(Pergunta, "JALNEVAN/Notificação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim Aberta As VendaAberta = VendaAberta.BUSCAR_VENDA_ABERTA(VendaPorConcluir)
                ABRIR_TELA_DE_VENDA(VendaPorConcluir, VendaPorConcluir, Aberta.CodigoCliente, Aberta.CodigoTipoDocumento, Aberta.TipoDeItem)
            End If
            Exit Sub
        End If

        If UCase(Navegacao.EstadoDaMinhaCaixaPT) <> "ABERTO" Then
            MessageBox.Show("Por favor, primeiro abra o turno!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim Serie As String = TipoDeDocumento.BUSCAR_SERIE_APLICACAO(TipoDocumento50)
        If Validar.SERIE_DE_DOCUMENTOS(TipoDocumento50, Serie, Navegacao.EstamosNaFE) = False Then
            Dim Mensagem As String = "AS SÉRIES NÃO ESTÃO NO FORMATO VÁLIDO PARA A AFACTURAÇÃO ELECTRÓNICA. VEJA:" & vbCrLf & vbCrLf &
                                     "SUA SÉRIE ACTUAL: " & Serie & vbCrLf & "FORMATO CORRECTO: " & TipoDocumento50 & "7026S44427N"
            MessageBox.Show(Mensagem, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Select Case TipoDocumento50
            Case "FT", "FR", "PP"
                ABRIR_TELA_DE_VENDA("Novo", "Novo", BUSCAR_CODIGO_DO_CONSUMIDOR_FINAL(), TipoDocumento50, TipoItem50)
            Case "NC"
                Dim Origem As VendaAberta = VendaAberta.BUSCAR_VENDA_ABERTA(IdVendaOriginal50)
                If UCase(TipoItem50) = "S" AndAlso Origem.CodigoVenda Is Nothing Then
                    ' A service invoice (PS) gets the fuller note screen, which loads it from tb011.
                    Dim NotaPS As New FrmTelaDeNC
                    NotaPS.rodapeActividade.Text = "PS"
                    NotaPS.rodapeVendaOrigem.Text = IdVendaOriginal50
                    NotaPS.ShowDialog()
                    Exit Sub
                End If
                Dim Nota As New FrmTelaDeNotaDeCredito
                Nota.rodapeCodigoVenda.Text = IdVendaOriginal50
                Nota.rodapeCodigoCliente.Text = Origem.CodigoCliente
                Nota.rodapeTipoItem.Text = TipoItem50
                Nota.ShowDialog()
            Case Else
                MessageBox.Show("Por favor, Selecione um tipo de documento válido: FR, FT, OR ou PP!", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

    Private Shared Sub ABRIR_TELA_DE_VENDA(CodigoVenda50 As String, CodigoVendaAberta50 As String, CodigoCliente50 As String, TipoDocumento50 As String, TipoItem50 As String)
        Dim Tela As New FrmTelaVenda
        Tela.ShowInTaskbar = False
        Tela.rodapeCodigoVenda.Text = CodigoVenda50
        Tela.rodapeCodigoVendaAberta.Text = CodigoVendaAberta50
        Tela.rodapeCodigoCliente.Text = CodigoCliente50
        Tela.rodapeCodigoTipoDocumento.Text = TipoDocumento50
        Tela.rodapeTipoItem.Text = TipoItem50
        Tela.ShowDialog()
    End Sub

    ''' <summary>
    ''' The client an FR starts with: the one named "Consumidor Final", else "0".
    ''' </summary>
    Private Shared Function BUSCAR_CODIGO_DO_CONSUMIDOR_FINAL() As String
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT CodigoCliente FROM tb01Clientes WHERE Designacao = ? ORDER BY Numeracao", Conexao)
        Comando.Parameters.AddWithValue("?", "Consumidor Final")
        Conexao.Open()
        Dim Codigo As Object = Comando.ExecuteScalar()
        Conexao.Close()
        Return If(Codigo Is Nothing OrElse IsDBNull(Codigo), "0", Codigo.ToString)
    End Function

    ''' <summary>
    ''' Opens the expiry map when some product in stock expires within the alert window.
    ''' </summary>
    Public Shared Sub VERIFICAR_PRODUTO_EXPIRADO()
        Dim Expirador As New ProdutoExpirador(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comprometidos As List(Of ProdutoExpirador) = Expirador.LISTAR_PRODUTOS_COMPROMETIDOS(Navegacao.PRODUTO_dias_de_alerta_de_vencimento)
        If Comprometidos.Count > 0 Then
            Dim Mapa As New FrmMenuExpiracao
            Mapa.ShowDialog()
        Else
            MessageBox.Show("Nenhum produto expira nos próximos " & Navegacao.PRODUTO_dias_de_alerta_de_vencimento & " dias.", "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
