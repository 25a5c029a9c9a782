' Defines the JSON messages that sale-related requests and replies use as text, with
' Newtonsoft.Json, and computes a totals summary for marked sale lines from the database. Most
' message classes pair a builder that turns arguments into a JSON string with a parser that turns
' a reply back into an instance. The parsers fall back to a fresh object rather than returning
' Nothing when parsing yields Nothing or throws. Builders that serialise a Dictionary emit only
' the keys they set, not every property of the class. DetalheVendaResumoNC27 does all its work in
' its constructor: it reads the item lines for one sale and contra-sale and fills its totals from
' them.
Imports Newtonsoft.Json

''' <summary>
''' Receives replies about starting a sale; CodigoCaixaIndividual can be filled by a parsed reply
''' but is never written by the builder below.
''' </summary>
Public Class DadosInicializarVenda


    Public Property CodigoVenda As String
    Public Property CodigoCliente As String
    Public Property Username As String
    Public Property CodigoTipoDocumento As String
    Public Property CodigoCaixaIndividual As String

    ''' <summary>
    ''' Builds indented JSON with exactly four keys named after the properties, so the same text can
    ''' be parsed back into this class; e.g. ("7","3","u1","FT") gives
    ''' {"CodigoVenda":"7","CodigoCliente":"3","Username":"u1","CodigoTipoDocumento":"FT"}.
    ''' </summary>
    Public Shared Function CRIAR_JSON_PARA_INICIALIZAR_VENDA(Idvenda50 As String, CodigoCliente50 As String, Username50 As String, IdTipoDoc50 As String) As String

        Dim DadosBusca As New Dictionary(Of String, String)

        DadosBusca("CodigoVenda") = Idvenda50
        DadosBusca("CodigoCliente") = CodigoCliente50
        DadosBusca("Username") = Username50
        DadosBusca("CodigoTipoDocumento") = IdTipoDoc50

        Return JsonConvert.SerializeObject(DadosBusca, Formatting.Indented)
    End Function

    ''' <summary>
    ''' A Nothing parse result gives an instance whose properties are all Nothing. A parse exception
    ''' gives one with three codes set to empty strings and the other two left Nothing, so callers
    ''' never need to check the object itself for Nothing.
    ''' </summary>
    Public Shared Function CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json50 As String) As DadosInicializarVenda

        Try
            Dim Resp As DadosInicializarVenda = JsonConvert.DeserializeObject(Of DadosInicializarVenda)(Json50)

            If Resp Is Nothing Then
                Return New DadosInicializarVenda()
            Else
                Return Resp
            End If

        Catch ex As Exception
            Return New DadosInicializarVenda With {
                .CodigoVenda = "",
                .CodigoCliente = "",
                .Username = ""
            }
        End Try
    End Function

End Class

''' <summary>
''' Esta e a classe que vai fazer o comnicar com o servidor via API para os componentes da conta Corrente
''' </summary>
Public Class BalcaoPadraoComunicacao

    Public Property Codigo As String
    Public Property Nome As String
    Public Property Descricao As String
    Public Property ValorDouble As Double
    Public Property ValorInteiro As Double
    Public Property DataInicio As Date
    Public Property DataFim As Date

    ''' <summary>
    ''' Copies the arguments into a new instance and serialises that, so every property appears in
    ''' the output, with dates in Newtonsoft's default ISO 8601 form; any exception yields an empty
    ''' string, which is the only failure signal.
    ''' </summary>
    Public Shared Function CRIAR_JSON(Codigo50 As String, Nome50 As String, Descricao50 As String, ValorDouble50 As Double, ValorInteiro50 As Double, DataInicio50 As Date, DataFim50 As Date) As String
        Try
            Dim NovaClasse As New BalcaoPadraoComunicacao
            NovaClasse.Codigo = Codigo50
            NovaClasse.Nome = Nome50
            NovaClasse.Descricao = Descricao50
            NovaClasse.ValorDouble = ValorDouble50
            NovaClasse.ValorInteiro = ValorInteiro50
            NovaClasse.DataInicio = DataInicio50
            NovaClasse.DataFim = DataFim50

            Return JsonConvert.SerializeObject(NovaClasse)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Never returns Nothing: both a Nothing result and a parse exception give a default instance,
    ''' with Nothing strings, zero numbers and DateTime.MinValue dates.
    ''' </summary>
    Public Shared Function JSON_PARA_OBJECTO(Json50 As String) As BalcaoPadraoComunicacao

        Try
            Dim Resp As BalcaoPadraoComunicacao = JsonConvert.DeserializeObject(Of BalcaoPadraoComunicacao)(Json50)

            If Resp Is Nothing Then
                Return New BalcaoPadraoComunicacao
            Else
                Return Resp
            End If

        Catch ex As Exception
            Return New BalcaoPadraoComunicacao
        End Try
    End Function

    ''' <summary>
    ''' Serialises whatever instance it is given as is, with the same empty-string result on failure
    ''' as CRIAR_JSON.
    ''' </summary>
    Public Shared Function OBJECTO_PARA_JSON(Obj50 As BalcaoPadraoComunicacao) As String
        Try
            Return JsonConvert.SerializeObject(Obj50)
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class

Public Class BalcaoBuscaVenda

    Public Property CodigoVenda As String
    Public Property CodigoVendaAGT As String

    ''' <summary>
    ''' Newtonsoft uses this constructor when deserializing, so keys missing from the JSON keep
    ''' "0" and "JalviZa" instead of becoming Nothing.
    ''' </summary>
    Public Sub New()
        Me.CodigoVenda = "0"
        Me.CodigoVendaAGT = "JalviZa"
    End Sub


    ''' <summary>
    ''' Blank input returns an empty list without calling the parser, while invalid JSON shows a
    ''' message box and also returns an empty list, so callers cannot tell the two cases apart from
    ''' the result.
    ''' </summary>
    Public Shared Function CONVERTER_JSON_PARA_LISTA_DE_STRING(Json50 As String) As List(Of String)
        Try
            If String.IsNullOrWhiteSpace(Json50) Then
                Return New List(Of String)
            End If

            Return JsonConvert.DeserializeObject(Of List(Of String))(Json50)

        Catch ex As Exception
            MessageBox.Show("Erro ao converter JSON: " & ex.Message)
            Return New List(Of String)
        End Try
    End Function

    ''' <summary>
    ''' Resp is replaced by the parse result, and again by a fresh instance on Nothing or an
    ''' exception, so callers get the "0" and "JalviZa" defaults in those cases.
    ''' </summary>
    Public Shared Function JSON_PARA_OBJECTO(Json50 As String) As BalcaoBuscaVenda
        Dim Resp As New BalcaoBuscaVenda
        Try
            Resp = JsonConvert.DeserializeObject(Of BalcaoBuscaVenda)(Json50)

            If Resp Is Nothing Then
                Resp = New BalcaoBuscaVenda
            End If
        Catch ex As Exception
            Resp = New BalcaoBuscaVenda
        End Try

        Return Resp
    End Function

    ''' <summary>
    ''' Dados50 is stored as a string value, so if it already holds JSON it ends up escaped inside
    ''' the FacturaJson key rather than nested as an object.
    ''' </summary>
    Public Shared Function CRIAR_JSON_VENDA(Dados50 As String) As String

        Dim DadosBusca As New Dictionary(Of String, String)

        DadosBusca("FacturaJson") = Dados50

        Return JsonConvert.SerializeObject(DadosBusca, Formatting.Indented)
    End Function

End Class


Public Class BalcaoVendaParaMenuFiltro

    Public Property Username As String
    Public Property DataInicio As String
    Public Property DataFim As String
    Public Property NomeCliente As String
    Public Property Tipo1 As String
    Public Property Tipo2 As String
    Public Property Tipo3 As String

    ''' <summary>
    ''' All seven filters, dates included, travel as strings, so their format is whatever the caller
    ''' passes in.
    ''' </summary>
    Public Shared Function CRIAR_JSON_PARA_LISTAR(Username50 As String, DataI50 As String, DataF50 As String, NomeCli50 As String, Tipo1 As String, Tipo2 As String, Tipo3 As String) As String

        Dim DadosBusca As New Dictionary(Of String, String)

        DadosBusca("Username") = Username50
        DadosBusca("DataInicio") = DataI50
        DadosBusca("DataFim") = DataF50
        DadosBusca("NomeCliente") = NomeCli50
        DadosBusca("Tipo1") = Tipo1
        DadosBusca("Tipo2") = Tipo2
        DadosBusca("Tipo3") = Tipo3

        Return JsonConvert.SerializeObject(DadosBusca, Formatting.Indented)
    End Function

    ''' <summary>
    ''' Same fallback as the other parsers: Nothing or an exception gives an instance whose
    ''' properties are all Nothing.
    ''' </summary>
    Public Shared Function JSON_PARA_OBJECTO(Json50 As String) As BalcaoVendaParaMenuFiltro
        Dim Resp As New BalcaoVendaParaMenuFiltro
        Try
            Resp = JsonConvert.DeserializeObject(Of BalcaoVendaParaMenuFiltro)(Json50)

            If Resp Is Nothing Then
                Resp = New BalcaoVendaParaMenuFiltro
            End If
        Catch ex As Exception
            Resp = New BalcaoVendaParaMenuFiltro
        End Try

        Return Resp
    End Function

End Class


Public Class DetalheVendaResumoNC27

    Public Property Total_Bruto77 As String
    Public Property Total_Desconto_Comercial77 As String
    Public Property Total_com_desconto_comericial77 As String
    Public Property Total_Imposto77 As Double
    Public Property Total_Liquido_da_Venda As Double
    Public Property Total_retencao As Double
    Public Property Total_Adiantamento As Double
    Public Property Total_Desconto_Financeiro As Double
    Public Property Total_Liquido_a_Pagar As Double
    Public Property TotalItens77 As Double
    Public Property RetencaoExtra As Double
    Public Property RetencaoTotal As Double
    Public Property TotalImpostoExtra77 As Double
    Public Property DescontoTotal As Double

    ''' <summary>
    ''' Creating the object opens a connection, runs one query and computes every total.
    ''' DescontoFinanceiro50 is taken as a ready amount and is only subtracted at the end.
    ''' </summary>
    Public Sub New(CodigoVenda50 As String, CodigoContraVenda50 As String, DescontoFinanceiro50 As Double)
        Dim R As New OleDb.OleDbConnection
        Dim cm As New OleDb.OleDbCommand
        R.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        R.Open()

        Dim dr As OleDb.OleDbDataReader

        Dim Procurar As String = ""
        ' Some columns are later read by index, so reordering this select list shifts dr(3), dr(5)
        ' and dr(8) to dr(10) onto other columns.
        Dim P1 As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario,"
        Dim P2 As String = "Quantidade, ImpostoDeConsumo, DesignacaoDoProduto,"
        Dim P3 As String = " NomeUnidadeProduto, DescontoComercial, TaxaRetencao, ValorUnitarioRetencao, QuantidadeContravendida"
        Procurar = P1 + P2 + P3

        Dim Condicao As String = ""
        Dim C1 As String = " WHERE"
        Dim C2 As String = " CodigoVenda = ? AND MarcadoParaNc = True AND CodigoContraVenda = ?"
        Condicao = C1 + C2

        Dim Ordem As String = ""
        Dim O1 As String = " ORDER BY DesignacaoDoProduto ASC"
        Ordem = O1

        cm.CommandText = "SELECT " & Procurar & " FROM tb03DetalheVendaMercadorias" & Condicao & Ordem & ""
        cm.CommandType = CommandType.Text
        ' OleDb binds the ? placeholders by position, not by name, so these two parameters must
        ' stay in the order of the WHERE clause; If(x, "") turns a Nothing code into an empty
        ' string.
        cm.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        cm.Parameters.AddWithValue("@CodigoContraVenda", If(CodigoContraVenda50, ""))
        cm.Connection = R
        dr = cm.ExecuteReader

        ' Totals start at zero, so a sale with no matching lines ends with every total and
        ' TotalItens77 at zero.
        Dim TotalValorBruto = 0.0
        Dim TotalValorImposto = 0.0
        Dim TotalValorDesconto = 0.0
        Dim TotalValorRetencao = 0.0

        Dim Qtd As Double = 0

        Do While dr.Read
            Qtd += 1
            'Valores das linhas do documento dos Itens
            Dim PrecoVenda As Double = dr(3)
            ' Every line total uses QuantidadeContravendida; the Quantidade column is selected but
            ' never read.
            Dim Quantidade As Double = dr("QuantidadeContravendida")
            Dim ImpostoDeConsumo As Double = dr(5)
            Dim DescontoComercial As Double = dr(8)
            Dim TaxaRetencao As Double = dr(9)
            Dim ValorUnitarioRetencao As Double = dr(10)

            'Valores dos Totais das linhas
            Dim TotalRetencao = ValorUnitarioRetencao * Quantidade
            ' Tax, discount and retention are per-unit amounts multiplied by the quantity; e.g.
            ' price 100, discount 10, tax 14 and quantity 2 give gross 200, discount 20 and tax
            ' 28.
            Dim Imposto = ImpostoDeConsumo * Quantidade
            Dim ValorDesconto = DescontoComercial * Quantidade

            Dim ValorSUNDesconto = PrecoVenda - DescontoComercial
            Dim ValorSUNImposto = ValorSUNDesconto + ImpostoDeConsumo

            Dim TotalBruto = PrecoVenda * Quantidade
            Dim TotalComDesconto = ValorSUNDesconto * Quantidade
            Dim TotalComImpost = ValorSUNImposto * Quantidade

            'adicionar ao total do Documento
            TotalValorBruto += TotalBruto
            TotalValorImposto += Imposto
            TotalValorDesconto += ValorDesconto
            TotalValorRetencao += TotalRetencao
        Loop

        ' Everything after this uses only the accumulated sums, so the connection can be closed
        ' once the reader is exhausted.
        R.Close()

        ' Counts matching rows, one per line, not the sum of quantities.
        TotalItens77 = Qtd

        'O TOTAL BRUTO que e o sum dos precos venda sem imposto e sem descontoo
        Total_Bruto77 = TotalValorBruto

        Total_Desconto_Comercial77 = TotalValorDesconto

        ' Net of commercial discount is gross minus discount; with the numbers above 200 - 20 =
        ' 180, and adding tax 28 makes Total_Liquido_da_Venda 208.
        Total_com_desconto_comericial77 = (Total_Bruto77) - Total_Desconto_Comercial77

        'O TOTAL Do imposto 
        Total_Imposto77 = TotalValorImposto

        'Soma o total com imposto onde somo o imposto dos itens de facto ao preco unitario venda
        Total_Liquido_da_Venda = Total_com_desconto_comericial77 + Total_Imposto77

        Total_retencao = 0
        ' Retention counts only when the net sale total is strictly above 20000; at 20000 or below
        ' it stays zero even if lines carry retention values, and the amount payable keeps it.
        If Total_Liquido_da_Venda > 20000 Then
            Total_retencao = TotalValorRetencao
        End If

        'A Retencao extra pode ser usada para aneixar no
        RetencaoExtra = 0

        'total da Retencao 
        RetencaoTotal = Total_retencao + RetencaoExtra

        'O TOTAL DO ADIANTAMENTO
        Total_Adiantamento = 0

        'Descontamos o valor de desconto financeiro 
        Total_Desconto_Financeiro = DescontoFinanceiro50

        'Aqui estou a subtrair a retencao, o Desconto Financeiro e os outros valores
        Total_Liquido_a_Pagar = Total_Liquido_da_Venda - Total_retencao - Total_Adiantamento - Total_Desconto_Financeiro

        'TOTAL DO IMPOSTO EXTRAS
        TotalImpostoExtra77 = 0

        'pode usar esta formula para todos os descontos
        DescontoTotal = Total_Desconto_Comercial77 + Total_Desconto_Financeiro

    End Sub

End Class
