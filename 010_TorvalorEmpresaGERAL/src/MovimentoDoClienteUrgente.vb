' Rebuilds a customer's statement from the fiscal documents issued to them. Three shared readers
' query goods sales, service sales and payment receipts for one customer code. Each reader opens
' its own OleDb connection and maps every row into this class, using text defaults for nulls and a
' fixed movement type. RECRIAR_TODOS_MOVIMENTOS_DO_CLIENTE joins the three lists.
' RECRIAR_MOVIMENTOS then walks the joined list, passes to MovimentoDoCliente.ADICIONAR each
' document whose lookup returns False, and reports the outcome in a message box.
Imports System.Data.OleDb

''' <summary>
''' One fiscal document flattened to the fields a statement entry needs; the amounts are kept as
''' text, so code that does arithmetic on them converts with CDbl first.
''' </summary>
Public Class MovimentoDoClienteUrgente

    ''' <summary>
    ''' For services this holds CodigoVendaServico and for receipts CodigoRecibo, so it is the
    ''' source document's own code whatever the table.
    ''' </summary>
    Public Property CodigoVenda As String
    Public Property CodigoCliente As String
    ''' <summary>
    ''' For receipts this holds ValorRecibo.
    ''' </summary>
    Public Property ValorVenda As String
    Public Property EstadoDoDocumento As String
    Public Property ImpostoDeConsumo As String
    Public Property DataRegistoDiario As Date
    Public Property ValorAdiantado As String
    ''' <summary>
    ''' For receipts this is filled from CodigoTipoDocumento.
    ''' </summary>
    Public Property TipoDeEmissao As String
    ''' <summary>
    ''' When the source column is null, this falls back to CodigoVenda; for receipts it is read from
    ''' CodigoDocAGT.
    ''' </summary>
    Public Property CodigoDoDocumentoNoSaft As String
    Public Property GlobalValorLiquidoComImposto As String
    Public Property TipoMovimento As String
    ''' <summary>
    ''' All three readers set this to True.
    ''' </summary>
    Public Property EhRegistoFiscal As Boolean


    ''' <summary>
    ''' Returns the customer's goods sales, oldest first by DataRegistoDiario, with St50 as the
    ''' OleDb connection string; a customer with no sales gives an empty list.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS_DE_MERCADORIA(ByVal St50 As String, ByVal IdCliente50 As String) As List(Of MovimentoDoClienteUrgente)

        Dim OleDbConnection = New OleDbConnection
        Dim OleDbCommand = New OleDbCommand
        OleDbConnection.ConnectionString = St50
        ' Opening happens before the Try; from here on, Finally closes the connection on every
        ' path, including a failing query or a throw while mapping rows.
        OleDbConnection.Open()

        Dim OleDbDataReader As OleDbDataReader
        Dim Sql As String
        Try
        ' The parts end in commas and are joined without spaces, giving one comma-separated column
        ' list; any part added here needs its own trailing comma.
        Dim Parte1 As String = "CodigoVenda, CodigoCliente, ValorVenda, DataRegistoDiario,"
        Dim Parte2 As String = "ImpostoDeConsumo, EstadoDoDocumento, ValorAdiantado, TipoDeEmissao,"
        Dim Parte3 As String = "CodigoDoDocumentoNoSaft, GlobalValorLiquidoComImposto"

        Dim ParteSQL_SELECT As String = Parte1 & Parte2 & Parte3
        ' OleDb binds ? placeholders by position, not by the name given to AddWithValue, so
        ' parameters must be added in placeholder order.
        Dim ParteSQL_WHERE As String = " WHERE CodigoCliente = ?"
        Sql = "SELECT " & ParteSQL_SELECT & " FROM tb03VendasMercadoria" & ParteSQL_WHERE & " ORDER BY DataRegistoDiario ASC"
        OleDbCommand.CommandText = Sql
        OleDbCommand.CommandType = CommandType.Text
        ' A Nothing customer code is sent as an empty string rather than as a null parameter
        ' value.
        OleDbCommand.Parameters.AddWithValue("@CodigoCliente", If(IdCliente50, ""))
        OleDbCommand.Connection = OleDbConnection
        OleDbDataReader = OleDbCommand.ExecuteReader

        Dim ListaTdMovimentoDoCliente As New List(Of MovimentoDoClienteUrgente)
        Dim c As Integer = 0

        While OleDbDataReader.Read

            Dim MovimentoDoClienteUrgente As New MovimentoDoClienteUrgente
            ' Null text columns become "Vazio", and null amount columns become 0, which lands in
            ' the String properties as "0" so later CDbl calls still succeed.
            MovimentoDoClienteUrgente.CodigoVenda = If(IsDBNull(OleDbDataReader.Item("CodigoVenda")), "Vazio", OleDbDataReader.Item("CodigoVenda").ToString)
            MovimentoDoClienteUrgente.CodigoCliente = If(IsDBNull(OleDbDataReader.Item("CodigoCliente")), "Vazio", OleDbDataReader.Item("CodigoCliente").ToString)
            MovimentoDoClienteUrgente.ValorVenda = If(IsDBNull(OleDbDataReader.Item("ValorVenda")), 0, OleDbDataReader.Item("ValorVenda").ToString)
            ' A null date falls back to today; a present value is turned into text and converted
            ' back to Date, a conversion that follows the current culture's date format.
            MovimentoDoClienteUrgente.DataRegistoDiario = If(IsDBNull(OleDbDataReader.Item("DataRegistoDiario")), Now.Date, OleDbDataReader.Item("DataRegistoDiario").ToString)
            MovimentoDoClienteUrgente.ImpostoDeConsumo = If(IsDBNull(OleDbDataReader.Item("ImpostoDeConsumo")), 0, OleDbDataReader.Item("ImpostoDeConsumo").ToString)
            MovimentoDoClienteUrgente.EstadoDoDocumento = If(IsDBNull(OleDbDataReader.Item("EstadoDoDocumento")), "Vazio", OleDbDataReader.Item("EstadoDoDocumento").ToString)
            MovimentoDoClienteUrgente.ValorAdiantado = If(IsDBNull(OleDbDataReader.Item("ValorAdiantado")), 0, OleDbDataReader.Item("ValorAdiantado").ToString)
            MovimentoDoClienteUrgente.TipoDeEmissao = If(IsDBNull(OleDbDataReader.Item("TipoDeEmissao")), "Vazio", OleDbDataReader.Item("TipoDeEmissao").ToString)
            ' This must run after CodigoVenda is set, because a null document code falls back to
            ' the sale code just read.
            MovimentoDoClienteUrgente.CodigoDoDocumentoNoSaft = If(IsDBNull(OleDbDataReader.Item("CodigoDoDocumentoNoSaft")), MovimentoDoClienteUrgente.CodigoVenda, OleDbDataReader.Item("CodigoDoDocumentoNoSaft").ToString)
            MovimentoDoClienteUrgente.GlobalValorLiquidoComImposto = If(IsDBNull(OleDbDataReader.Item("GlobalValorLiquidoComImposto")), 0, OleDbDataReader.Item("GlobalValorLiquidoComImposto").ToString)
            ' Each reader uses one fixed label, which later reaches ADICIONAR as the movement type
            ' and tells the three sources apart.
            MovimentoDoClienteUrgente.TipoMovimento = "Compra de mercadoria"

            MovimentoDoClienteUrgente.EhRegistoFiscal = True

            ListaTdMovimentoDoCliente.Add(MovimentoDoClienteUrgente)
            c += 1

        End While

        ' Returning inside Try still runs Finally, so the connection is closed before the caller
        ' receives the list.
        Return ListaTdMovimentoDoCliente
        Finally
            OleDbConnection.Close()
        End Try

    End Function


    ''' <summary>
    ''' Mirrors the goods reader against tb011VendasServicos; CodigoVendaServico fills CodigoVenda,
    ''' and the net value is computed here instead of being read.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS_DE_SERVICOS(ByVal St50 As String, ByVal IdCliente50 As String) As List(Of MovimentoDoClienteUrgente)

        Dim OleDbConnection = New OleDbConnection
        Dim OleDbCommand = New OleDbCommand
        OleDbConnection.ConnectionString = St50
        OleDbConnection.Open()

        Dim OleDbDataReader As OleDbDataReader
        Dim Sql As String
        Try
        Dim Parte1 As String = "CodigoVendaServico, CodigoCliente, ValorVenda, DataRegistoDiario,"
        Dim Parte2 As String = "ImpostoDeConsumo, EstadoDoDocumento, ValorAdiantado, TipoDeEmissao,"
        Dim Parte3 As String = "CodigoDoDocumentoNoSaft, DescontoComercial"

        Dim ParteSQL_SELECT As String = Parte1 & Parte2 & Parte3
        Dim ParteSQL_WHERE As String = " WHERE CodigoCliente = ?"
        Sql = "SELECT " & ParteSQL_SELECT & " FROM tb011VendasServicos" & ParteSQL_WHERE & " ORDER BY DataRegistoDiario ASC"
        OleDbCommand.CommandText = Sql
        OleDbCommand.CommandType = CommandType.Text
        OleDbCommand.Parameters.AddWithValue("@CodigoCliente", If(IdCliente50, ""))
        OleDbCommand.Connection = OleDbConnection
        OleDbDataReader = OleDbCommand.ExecuteReader

        Dim ListaTdMovimentoDoCliente As New List(Of MovimentoDoClienteUrgente)
        Dim c As Integer = 0

        While OleDbDataReader.Read

            Dim MovimentoDoClienteUrgente As New MovimentoDoClienteUrgente
            MovimentoDoClienteUrgente.CodigoVenda = If(IsDBNull(OleDbDataReader.Item("CodigoVendaServico")), "Vazio", OleDbDataReader.Item("CodigoVendaServico").ToString)
            MovimentoDoClienteUrgente.CodigoCliente = If(IsDBNull(OleDbDataReader.Item("CodigoCliente")), "Vazio", OleDbDataReader.Item("CodigoCliente").ToString)
            MovimentoDoClienteUrgente.ValorVenda = If(IsDBNull(OleDbDataReader.Item("ValorVenda")), 0, OleDbDataReader.Item("ValorVenda").ToString)
            MovimentoDoClienteUrgente.DataRegistoDiario = If(IsDBNull(OleDbDataReader.Item("DataRegistoDiario")), Now.Date, OleDbDataReader.Item("DataRegistoDiario").ToString)
            MovimentoDoClienteUrgente.ImpostoDeConsumo = If(IsDBNull(OleDbDataReader.Item("ImpostoDeConsumo")), 0, OleDbDataReader.Item("ImpostoDeConsumo").ToString)
            MovimentoDoClienteUrgente.EstadoDoDocumento = If(IsDBNull(OleDbDataReader.Item("EstadoDoDocumento")), "Vazio", OleDbDataReader.Item("EstadoDoDocumento").ToString)
            MovimentoDoClienteUrgente.ValorAdiantado = If(IsDBNull(OleDbDataReader.Item("ValorAdiantado")), 0, OleDbDataReader.Item("ValorAdiantado").ToString)
            MovimentoDoClienteUrgente.TipoDeEmissao = If(IsDBNull(OleDbDataReader.Item("TipoDeEmissao")), "Vazio", OleDbDataReader.Item("TipoDeEmissao").ToString)
            MovimentoDoClienteUrgente.CodigoDoDocumentoNoSaft = If(IsDBNull(OleDbDataReader.Item("CodigoDoDocumentoNoSaft")), MovimentoDoClienteUrgente.CodigoVenda, OleDbDataReader.Item("CodigoDoDocumentoNoSaft").ToString)

            ' A null commercial discount counts as 0; for example, ValorVenda "1000" with tax
            ' "140" and no discount gives a net of 1140.
            Dim DescontoNestaVenda As Double = If(IsDBNull(OleDbDataReader.Item("DescontoComercial")), 0, OleDbDataReader.Item("DescontoComercial").ToString)

            MovimentoDoClienteUrgente.TipoMovimento = "Compra de Serviço"
            ' Unlike goods sales, which read a stored net value, services derive it as value minus
            ' discount plus tax. For example, 1000 - 50 + 140 = 1090. The Double is stored in a
            ' String property as "1090".
            MovimentoDoClienteUrgente.GlobalValorLiquidoComImposto = CDbl(MovimentoDoClienteUrgente.ValorVenda) - DescontoNestaVenda + CDbl(MovimentoDoClienteUrgente.ImpostoDeConsumo)
            MovimentoDoClienteUrgente.EhRegistoFiscal = True

            ListaTdMovimentoDoCliente.Add(MovimentoDoClienteUrgente)
            c += 1

        End While

        Return ListaTdMovimentoDoCliente
        Finally
            OleDbConnection.Close()
        End Try

    End Function


    ''' <summary>
    ''' Reads payment receipts from tb100RecibosDePagamento and maps their columns onto the sale
    ''' fields, so receipts join the same list as sales.
    ''' </summary>
    Public Shared Function LISTAR_VENDAS_DE_RECIBOS(ByVal St50 As String, ByVal IdCliente50 As String) As List(Of MovimentoDoClienteUrgente)

        Dim OleDbConnection = New OleDbConnection
        Dim OleDbCommand = New OleDbCommand
        OleDbConnection.ConnectionString = St50
        OleDbConnection.Open()

        Dim OleDbDataReader As OleDbDataReader
        Dim Sql As String
        Try
        Dim Parte1 As String = "CodigoRecibo, CodigoCliente, ValorRecibo, DataRegistoDiario,"
        Dim Parte2 As String = "EstadoDoDocumento, CodigoTipoDocumento,"
        Dim Parte3 As String = "CodigoDocAGT, DescontoFinanceiro"

        Dim ParteSQL_SELECT As String = Parte1 & Parte2 & Parte3
        Dim ParteSQL_WHERE As String = " WHERE CodigoCliente = ?"
        Sql = "SELECT " & ParteSQL_SELECT & " FROM tb100RecibosDePagamento" & ParteSQL_WHERE & " ORDER BY DataRegistoDiario ASC"
        OleDbCommand.CommandText = Sql
        OleDbCommand.CommandType = CommandType.Text
        OleDbCommand.Parameters.AddWithValue("@CodigoCliente", If(IdCliente50, ""))
        OleDbCommand.Connection = OleDbConnection
        OleDbDataReader = OleDbCommand.ExecuteReader

        Dim ListaTdMovimentoDoCliente As New List(Of MovimentoDoClienteUrgente)
        Dim c As Integer = 0

        While OleDbDataReader.Read

            Dim MovimentoDoClienteUrgente As New MovimentoDoClienteUrgente
            MovimentoDoClienteUrgente.CodigoVenda = If(IsDBNull(OleDbDataReader.Item("CodigoRecibo")), "Vazio", OleDbDataReader.Item("CodigoRecibo").ToString)
            MovimentoDoClienteUrgente.CodigoCliente = If(IsDBNull(OleDbDataReader.Item("CodigoCliente")), "Vazio", OleDbDataReader.Item("CodigoCliente").ToString)
            MovimentoDoClienteUrgente.ValorVenda = If(IsDBNull(OleDbDataReader.Item("ValorRecibo")), 0, OleDbDataReader.Item("ValorRecibo").ToString)
            MovimentoDoClienteUrgente.DataRegistoDiario = If(IsDBNull(OleDbDataReader.Item("DataRegistoDiario")), Now.Date, OleDbDataReader.Item("DataRegistoDiario").ToString)
            ' Receipts have no consumption tax or advance columns, so both are fixed at 0 and
            ' stored as "0".
            MovimentoDoClienteUrgente.ImpostoDeConsumo = 0
            MovimentoDoClienteUrgente.EstadoDoDocumento = If(IsDBNull(OleDbDataReader.Item("EstadoDoDocumento")), "Vazio", OleDbDataReader.Item("EstadoDoDocumento").ToString)
            MovimentoDoClienteUrgente.ValorAdiantado = 0
            MovimentoDoClienteUrgente.TipoDeEmissao = If(IsDBNull(OleDbDataReader.Item("CodigoTipoDocumento")), "Vazio", OleDbDataReader.Item("CodigoTipoDocumento").ToString)
            ' CodigoDocAGT takes the place of CodigoDoDocumentoNoSaft for receipts, with the same
            ' fallback to the receipt code.
            MovimentoDoClienteUrgente.CodigoDoDocumentoNoSaft = If(IsDBNull(OleDbDataReader.Item("CodigoDocAGT")), MovimentoDoClienteUrgente.CodigoVenda, OleDbDataReader.Item("CodigoDocAGT").ToString)

            Dim DescontoNestaVenda As Double = If(IsDBNull(OleDbDataReader.Item("DescontoFinanceiro")), 0, OleDbDataReader.Item("DescontoFinanceiro").ToString)

            ' The net value is the receipt minus its financial discount, with no tax: ValorRecibo
            ' 500 and DescontoFinanceiro 20 give "480", and a null discount leaves the full 500.
            MovimentoDoClienteUrgente.GlobalValorLiquidoComImposto = CDbl(MovimentoDoClienteUrgente.ValorVenda) - DescontoNestaVenda
            MovimentoDoClienteUrgente.TipoMovimento = "Pagamento de dívida"
            MovimentoDoClienteUrgente.EhRegistoFiscal = True

            ListaTdMovimentoDoCliente.Add(MovimentoDoClienteUrgente)
            c += 1

        End While

        Return ListaTdMovimentoDoCliente
        Finally
            OleDbConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Calls the three readers in turn and appends goods, then services, then receipts. Each part
    ''' is date-ordered, but the joined list is not re-sorted, so it stays grouped by source rather
    ''' than chronological. An exception from any reader ends the whole call.
    ''' </summary>
    Private Shared Function RECRIAR_TODOS_MOVIMENTOS_DO_CLIENTE(ByVal St50 As String, ByVal IdCliente50 As String) As List(Of MovimentoDoClienteUrgente)

        Dim Lista_de_vendas_de_mercadoria As New List(Of MovimentoDoClienteUrgente)
        Lista_de_vendas_de_mercadoria = LISTAR_VENDAS_DE_MERCADORIA(St50, IdCliente50)

        Dim Lista_de_vendas_de_servico As New List(Of MovimentoDoClienteUrgente)
        Lista_de_vendas_de_servico = LISTAR_VENDAS_DE_SERVICOS(St50, IdCliente50)

        Dim Lista_de_vendas_de_recibos As New List(Of MovimentoDoClienteUrgente)
        Lista_de_vendas_de_recibos = LISTAR_VENDAS_DE_RECIBOS(St50, IdCliente50)

        Dim ListaGlobalDetodosMovimentos15 As New List(Of MovimentoDoClienteUrgente)

        For Each MovimentoDoCliente As MovimentoDoClienteUrgente In Lista_de_vendas_de_mercadoria
            ListaGlobalDetodosMovimentos15.Add(MovimentoDoCliente)
        Next

        For Each MovimentoDoCliente As MovimentoDoClienteUrgente In Lista_de_vendas_de_servico
            ListaGlobalDetodosMovimentos15.Add(MovimentoDoCliente)
        Next

        For Each MovimentoDoCliente As MovimentoDoClienteUrgente In Lista_de_vendas_de_recibos
            ListaGlobalDetodosMovimentos15.Add(MovimentoDoCliente)
        Next

        Return ListaGlobalDetodosMovimentos15

    End Function

    ''' <summary>
    ''' Hands the collected documents to the statement one by one and tells the user how many were
    ''' added. Username50 goes to ADICIONAR unchanged. Because it shows a message box, it must run
    ''' where a UI can display one.
    ''' </summary>
    Public Shared Sub RECRIAR_MOVIMENTOS(ByVal St50 As String, ByVal IdCliente50 As String, ByVal Username50 As String)

        Dim ListaGlobalDetodosMovimentos As New List(Of MovimentoDoClienteUrgente)
        ListaGlobalDetodosMovimentos = RECRIAR_TODOS_MOVIMENTOS_DO_CLIENTE(St50, IdCliente50)

        Dim Nr_de_movimentos_do_cliente_encontrados As Integer = ListaGlobalDetodosMovimentos.Count

        If Nr_de_movimentos_do_cliente_encontrados > 0 Then

            ' Counts the documents handed to ADICIONAR; a total of zero selects the "already
            ' registered" message.
            Dim CODIGO_DOCUMENTO_NAO_ENCONTRADO_NO_EXTRATO As Integer = 0

            For Each Elemento As MovimentoDoClienteUrgente In ListaGlobalDetodosMovimentos

                Dim CodigoDoDocumentoNoSaft = Elemento.CodigoDoDocumentoNoSaft

                ' Go by the value, not the variable name: the block below runs only when this
                ' per-document lookup for this customer returns False.
                Dim ESTE_DOCUMENTO_NAO_ESTA_NESTA_TABELA As Boolean = MovimentoDoCliente.ESTE_DOCUMENTO_ESTA_NESTA_TABELA(St50, IdCliente50, CodigoDoDocumentoNoSaft)
                If Not ESTE_DOCUMENTO_NAO_ESTA_NESTA_TABELA Then
                    ' Every entry goes to the "Cliente" destination, and the net value and advance
                    ' are passed as the strings the readers built.
                    Dim BancoDestino30 As String = "Cliente"
                    Dim MovimentoDoCliente30 = MovimentoDoCliente.ADICIONAR(St50, IdCliente50, BancoDestino30, Elemento.TipoMovimento,
                                                                            Elemento.TipoDeEmissao, Elemento.CodigoDoDocumentoNoSaft,
                                                                            Elemento.GlobalValorLiquidoComImposto, Elemento.ValorAdiantado, Username50, Elemento.EhRegistoFiscal)

                    CODIGO_DOCUMENTO_NAO_ENCONTRADO_NO_EXTRATO += 1

                End If

            Next

            '----aqui pode notificar ao usarioque o movimento do cliente ficou em dia
            If CODIGO_DOCUMENTO_NAO_ENCONTRADO_NO_EXTRATO > 0 Then

                ' Reached when at least one document was added; the count is appended after the
                ' line break.
                Dim St21 = "EXISTEM ALGUNS DOCUMENTOS QUE FORAM ADICIONADOS NO EXTRATO DO CLIENTE" & vbCrLf
                Dim St22 = "TOTAL ENCONTRADOS: " & CODIGO_DOCUMENTO_NAO_ENCONTRADO_NO_EXTRATO
                MessageBox.Show(St21 & St22, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else

                ' Reached when documents exist but every lookup returned True, so nothing was
                ' added.
                Dim St21 = "TODOS DOCUMENTOS FISCALMENTE RELEVANTES JÁ" & vbCrLf
                Dim St22 = "ESTÃO REGISTADOS NO EXTRATO DO CLIENTE."
                MessageBox.Show(St21 & St22, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else

            ' Reached when all three readers return empty lists, so no lookup or insert happens.
            Dim St21 = "NENHUM DOCUMENTO FISCALMENTE RELEVANTE" & vbCrLf
            Dim St22 = "FOI EMITIDO PARA ESTE CLIENTE!"
            MessageBox.Show(St21 & St22, "JALNEVAN/Notificação", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

End Class
