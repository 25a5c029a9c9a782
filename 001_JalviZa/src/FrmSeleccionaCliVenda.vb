Public Class FrmSeleccionaCliVenda
    ''' <summary>
    ''' Nome50 goes straight to the listing query, so the filtering rule lives there. The grid is
    ''' cleared first so that each reload replaces the rows rather than appending to them.
    ''' </summary>
    Private Sub LISTAR_TODAS_VENDAS(Nome50 As String)
        '=========================CARREGAR DADOS DA TABELA
        Dim tabelaProd As New List(Of cLIENTErESUMOsELECCAODaqui)
        tabelaProd = cLIENTErESUMOsELECCAODaqui.LISTAR_TODOS_CLIENTES(Nome50)
        tabelaClientes.Rows.Clear()
        Dim Contt As Integer
        For Each Lista_Produtos In tabelaProd
            Contt = Contt + 1
            ' Contt counts from 1, so the first row gets 1 turned into a three-character string by
            ' the Torvalor helper.
            Dim CodigoTabela As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Contt, 3)
            Dim CodigoCliente As String = Lista_Produtos.CodigoCliente
            Dim Cliente As String = Lista_Produtos.NomeCliente
            Dim NIF As String = Lista_Produtos.NIF
            Dim SaldoContacorrente As String = Lista_Produtos.SaldoContacorrente
            Dim LimiteDeCredito As String = Lista_Produtos.LimiteDeCredito
            Dim Relevancia As String = "Seleccionar"

            ' The order of these values fixes the column indexes the click handler reads: 1 is the
            ' client code, 2 the name and 5 the "Seleccionar" action cell.
            tabelaClientes.Rows.Add(CodigoTabela, CodigoCliente, Cliente, SaldoContacorrente, LimiteDeCredito, Relevancia)
        Next
        tabelaClientes.ClearSelection()
    End Sub

    Private Sub FrmSeleccionaCliVenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LISTAR_TODAS_VENDAS("Todos")
    End Sub

    Private Sub tabelaClientes_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles tabelaClientes.CellContentClick
        ' Clicks on the header row report RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 5 Then
                Dim TIPO_DE_DOCUMENTO As String = rodapeCodigoTipoDocumento.Text
                Dim CODIGO_DE_CLIENTE As String = tabelaClientes.Rows(e.RowIndex).Cells(1).Value.ToString()
                Dim NOME_DE_CLIENTE As String = tabelaClientes.Rows(e.RowIndex).Cells(2).Value.ToString()
                Dim CODIGO_DOCUMENTO As String = rodapeCodigovenda.Text

                '0 Variável para o cliente
                Dim cliente As New cLIENTErESUMOsELECCAODaqui
                cliente = cLIENTErESUMOsELECCAODaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(CODIGO_DE_CLIENTE)

                '* Actualizar cliente
                Dim JaActualizouCliente As Boolean = False
                ' FT, FR, PP and OR are saved as sales, and RC and RE as receipts. Any other type
                ' leaves JaActualizouCliente False, so the failure message below follows the
                ' invalid-type box.
                If TIPO_DE_DOCUMENTO = "FT" Or TIPO_DE_DOCUMENTO = "FR" Or
                    TIPO_DE_DOCUMENTO = "PP" Or TIPO_DE_DOCUMENTO = "OR" Then

                    JaActualizouCliente = Venda.ACTUALIZAR_CLIENTE(CODIGO_DOCUMENTO, cliente)

                ElseIf TIPO_DE_DOCUMENTO = "RC" Or TIPO_DE_DOCUMENTO = "RE" Then

                    JaActualizouCliente = ReciboEmitido.ACTUALIZAR_CLIENTE(CODIGO_DOCUMENTO, cliente)

                Else
                    MessageBox.Show("Tipo de documento inválido!")
                End If


                ' The calling screen gets the choice through Navegacao.Codigo_do_momento (and the
                ' name through agora), which are set only when the save succeeded.
                If JaActualizouCliente = True Then
                    Navegacao.Codigo_do_momento = CODIGO_DE_CLIENTE
                    agora.Nome_do_momento = NOME_DE_CLIENTE

                    Me.Close()
                Else
                    Dim mensagem As String = "Não foi possível seleccionar o Cliente!" + vbNewLine +
                        "Tente novamente."
                    'Vou enviar mensagem 
                    MessageBox.Show(mensagem, "Jalnevan/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        End If

    End Sub

    Private Sub textoPesquisa_TextChanged(sender As Object, e As EventArgs) Handles textoPesquisa.TextChanged
        ' Every keystroke reruns the whole query and rebuilds the grid.
        LISTAR_TODAS_VENDAS(textoPesquisa.Text)
    End Sub
End Class
