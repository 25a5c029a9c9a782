''' <summary>
''' Form for reassigning an exemption reason across products and services. On load, the combo is
''' filled with every DescricaoAGT value from tb100MotivosDeIsencao. Choosing an entry looks up its
''' code and puts it in a footer label. The button then passes the new code, the old code and the
''' name for both the PRODUTO and SERVICO kinds, and checks the summed counts against an expected
''' total. The footer labels for the connection string, old code and total must be filled before the
''' button is clicked.
''' </summary>
Public Class FrmEditarMotivo

    Private Sub LISTAR_MOTIVOS_NO_COMBO_BOX()
        Dim RODAPE_ENDERECO As String = rodapeStringDeConexao.Text
        Dim ListaDosMotivos As New List(Of String)
        ListaDosMotivos = TabelaUniversalmente.LISTAR_TODOS_UM_ATRIBUTO(RODAPE_ENDERECO, "tb100MotivosDeIsencao", "DescricaoAGT")
        ' Clearing first keeps repeated calls from duplicating entries.
        comboMotivo.Items.Clear()
        For Each MOTIVO As String In ListaDosMotivos
            comboMotivo.Items.Add(MOTIVO)
        Next
    End Sub

    Private Sub FrmEditarMotivo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_MOTIVOS_NO_COMBO_BOX()
    End Sub

    Private Sub comboMotivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboMotivo.SelectedIndexChanged
        Dim nomeMotivo, codigoMotivo As String
        nomeMotivo = Me.comboMotivo.Text
        ' Button1_Click reads the code from rodapeCodigoMotivo, so if no selection ever fires, the
        ' button uses whatever that label already holds.
        codigoMotivo = UpDateAGT.BUSCAR_CODIGO_MOTIVO_POR_NOME_AGT(rodapeStringDeConexao.Text, nomeMotivo)
        rodapeCodigoMotivo.Text = codigoMotivo
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' CInt throws if the label text is not numeric; for example, "5" means five records are
        ' expected to change.
        Dim totalRegistosParaAlterar As Integer = CInt(rodapeTotalProdutosOuServicos.Text)

        Dim RODAPE_STRINGCONEXAO As String = rodapeStringDeConexao.Text
        Dim irCodigoMotivoAdBuscar As String = rodapeCodigoMotivo.Text
        Dim codigoMotivoAntigo As String = rodapeCodigoMotivoAntigo.Text
        Dim nomeMotivoParaAlterar As String = comboMotivo.Text

        Dim produtoActualizados As String = UpDateAGT.ALTERAR_MOTIVO_DOS_PODUTOS_COM_ESTE_MOTIVO(RODAPE_STRINGCONEXAO, "PRODUTO", irCodigoMotivoAdBuscar, codigoMotivoAntigo, nomeMotivoParaAlterar)
        Dim servicoActualizados As String = UpDateAGT.ALTERAR_MOTIVO_DOS_PODUTOS_COM_ESTE_MOTIVO(RODAPE_STRINGCONEXAO, "SERVICO", irCodigoMotivoAdBuscar, codigoMotivoAntigo, nomeMotivoParaAlterar)
        ' Both calls return counts as strings, so "3" and "2" sum to 5. Only an exact match with
        ' the expected total closes the form; otherwise it stays open and shows an error.
        Dim resultadoTotalActualizadoresLista As Integer = CInt(produtoActualizados) + CInt(servicoActualizados)
        'CONFIRMANDO PARA O USUARIO QUE TODOS OS PRODUTOS E OU S SERVICOS FORAM ACTUALIZADOS
        If totalRegistosParaAlterar = resultadoTotalActualizadoresLista Then
            Dim gravacaoBemSucedida As String = "OS DADOS FORAM GRAVADOS"
            MessageBox.Show(gravacaoBemSucedida, "JALNEVAN/Validação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Else
            Dim algunsRegistrosNaoGravados As String = "Alguns dados não foram gravados!"
            MessageBox.Show(algunsRegistrosNaoGravados, "JALNEVAN/Validação", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
