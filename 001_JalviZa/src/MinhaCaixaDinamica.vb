''' <summary>
''' Builds a snapshot of one individual cash register from its code. It loads the opening value
''' through CaixaIndividual, then sums the client, cash and bank columns of the matching
''' tb03VendasMercadoria rows and stores every total as a string. All the work runs in the
''' constructor, so later database changes are not reflected.
''' </summary>
Public Class MinhaCaixaDinamica
    Property CodigoCaixa As String
    Property ValorInicialNaCaixa As String
    Property ValorRecebidoNaCaixa As String
    Property ValorRecebidoNoBanco As String
    Property ValorRecebidoNoCliente As String
    Property ValorRecebidoTotal As String
    Property ValorFinal As String
    Public Sub New(ByVal IdCaixaIndividual50 As String)
        Dim MemoCaixa As New CaixaIndividual
        MemoCaixa = CaixaIndividual.BUSCAR_CAIXA_POR_CODIGO_CAIXA_INDIVIDUAL(IdCaixaIndividual50)
        CodigoCaixa = MemoCaixa.CodigoCaixaIndividual
        ValorInicialNaCaixa = MemoCaixa.ValorInicial
        Dim MinhaConexao As New OleDb.OleDbConnection
        Dim MeuComando As New OleDb.OleDbCommand
        'DefenirConexão
        MinhaConexao.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        'Abrir conexão
        MinhaConexao.Open()
        Dim Reader As OleDb.OleDbDataReader
        Dim meucampo = "ValorCliente, ValorCaixa, ValorBanco"
        ' Skips rows whose EstadoDoDocumento is 'A' and keeps only TipoDeEmissao 'FR' or 'NE'. The
        ' register code is bound as the single positional parameter.
        Dim condicao = " WHERE EstadoDoDocumento <> 'A' and (TipoDeEmissao = 'FR' OR TipoDeEmissao = 'NE') AND" & " CodigoCaixaIndividual = ?"
        Dim MeuComandoSQL As String

        MeuComandoSQL = "SELECT " & meucampo & " FROM " & "tb03VendasMercadoria" & condicao & ""
        MeuComandoSQL = MeuComandoSQL

        MeuComando.CommandText = MeuComandoSQL
        MeuComando.CommandType = CommandType.Text
        MeuComando.Connection = MinhaConexao
        ' OleDb matches ? parameters by position, not name. A Nothing code is bound as an empty
        ' string instead.
        MeuComando.Parameters.AddWithValue("?", If(IdCaixaIndividual50, ""))
        Reader = MeuComando.ExecuteReader
        Dim Lista As New List(Of UtilizadorLocalPoras)
        Dim valor_investido As Double = 0.0
        Dim valor_caixa As Double = 0.0
        Dim Valor_Banco As Double = 0.0
        Try
        While Reader.Read = True

            ' A NULL column counts as zero, so a row missing one amount still adds its other
            ' amounts.
            valor_investido = valor_investido + If(IsDBNull(Reader.Item(0)), 0.0, CDbl(Reader.Item(0)))

            valor_caixa = valor_caixa + If(IsDBNull(Reader.Item(1)), 0.0, CDbl(Reader.Item(1)))


            Valor_Banco = Valor_Banco + If(IsDBNull(Reader.Item(2)), 0.0, CDbl(Reader.Item(2)))

        End While
        Finally
        MinhaConexao.Close()
        End Try


        ' Only cash plus bank form the received total; the client sum is reported separately and
        ' left out.
        Dim ValorRECEBIDO As Double = valor_caixa + Valor_Banco
        ValorRecebidoNaCaixa = valor_caixa
        ValorRecebidoNoBanco = Valor_Banco
        ValorRecebidoNoCliente = valor_investido
        ValorRecebidoTotal = ValorRECEBIDO

        Dim ValorInicial As Double = 0.0
        ' If the opening value fails to parse, ValorInicial becomes 0. For example, opening "100",
        ' cash 50 and bank 30 give ValorFinal 180.
        Double.TryParse(ValorInicialNaCaixa, ValorInicial)
        ValorFinal = ValorRECEBIDO + ValorInicial

    End Sub
End Class
