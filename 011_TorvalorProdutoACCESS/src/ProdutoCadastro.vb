' Saves a product record in the Access table tb03Produtos and works out prices for the product
' form. GRAVAR_DADOS first looks up the withholding, tax, category, exemption reason and unit
' records by code. It then copies their rates and names into the row. It inserts a new row when
' the product code is "NOVO" and otherwise updates the row with that code. Both SQL statements use
' positional OleDb placeholders, so every value goes through AdicionarParametro in the exact
' column order. The two CALCULAR routines read numbers from form controls and write the computed
' net price or profit figure back into them.
Imports System.Data.OleDb
Imports Torvalor.ACCESS
Imports Torvalor.Cliente.ACCESS
Imports Torvalor.UniversalForms
Imports Eldatix

''' <summary>
''' Holds the general product fields; the ProdutoParticular passed alongside it to GRAVAR_DADOS
''' supplies the stock, barcode, costing and purchase price fields.
''' </summary>
Public Class ProdutoCadastro
    Public Property TipoDeItem As String
    Public Property Codigocategoria As String
    ''' <summary>
    ''' The value "NOVO", in any letter case, makes GRAVAR_DADOS insert a new product and generate
    ''' its code; any other value is the key of the row to update.
    ''' </summary>
    Public Property CodigoProduto As String
    Public Property Designacao As String
    Public Property CodigoUnidadeProduto As String
    Public Property Comentario As String
    ''' <summary>
    ''' Written to the table as text through CStr, so its form follows the current culture.
    ''' </summary>
    Public Property PrecoDeVendaBruto As Double
    Public Property CaracterizacaoAduaneira As String
    Public Property NumeroOnu As String
    ''' <summary>
    ''' Compared with 0 in GRAVAR_DADOS, so it must hold text that converts to a number.
    ''' </summary>
    Public Property DescontoDePromocao As String
    Public Property DescontoDePromocaoUnidade As String
    Public Property CodigoDoImposto As String
    Public Property CodigoMotivo As String
    Public Property TempoDeGarantia As String
    Public Property CodigoCategoriaImpostoAGT As String
    ''' <summary>
    ''' Ignored for items typed P or PRODUTO, which always use the withholding code Padrao.
    ''' </summary>
    Public Property CodigoTipoRetencao As String
    Public Property CodigoModulo As String

    ''' <summary>
    ''' Binds one positional value; OleDb ignores the name "?" and matches parameters to
    ''' placeholders by order alone. A Nothing value is replaced by an empty string, so a missing
    ''' property is stored as empty text.
    ''' </summary>
    Private Shared Sub AdicionarParametro(ByVal Cmd As OleDbCommand, ByVal Valor As Object)
        If Valor Is Nothing Then Valor = ""
        Cmd.Parameters.AddWithValue("?", Valor)
    End Sub

    ''' <summary>
    ''' Returns the product code that was saved: the generated code for a new product, or
    ''' Produto50.CodigoProduto for an update. StPrincipal50 serves both as the connection string
    ''' and as the argument to every lookup.
    ''' </summary>
    Public Shared Function GRAVAR_DADOS(ByVal StPrincipal50 As String, ByVal Produto50 As ProdutoCadastro, ByVal SoProduto50 As ProdutoParticular) As String
        Dim CodigoTipoRetencao As String = Produto50.CodigoTipoRetencao
        ' Example: TipoDeItem "produto" becomes "PRODUTO" and forces "Padrao"; "VD" keeps the
        ' caller's code even though it is not counted as a service below.
        If UCase(Produto50.TipoDeItem) = "P" Or UCase(Produto50.TipoDeItem) = "PRODUTO" Then
            CodigoTipoRetencao = "Padrao"
        End If

        ' Each lookup replaces the newly created object with the record found for the code, and
        ' the values read from it are copied into the product row.
        Dim Retencao As New RetencaoNaFonte
        Retencao = RetencaoNaFonte.BUSCAR_UMA_RETENCAO_POR_CODIGO(StPrincipal50, CodigoTipoRetencao)
        Dim TaxaRetencaoNaFonte As Double = Retencao.TaxaIPU
        Dim NomeRetencaoNaFonte As String = Retencao.Designacao
        Dim CodigoTipoRetencaoAGT As String = Retencao.CodigoTipoRetencaoAGT
        Dim DescricaoRetencaoAGT As String = Retencao.DescricaoRetencaoAGT
        ' Withholding counts only when the looked-up rate is above zero; a rate of 0 stores False.
        Dim PossuiRetencaoNaFonte As Boolean = Retencao.TaxaIPU > 0

        Dim Iva As New Imposto(StPrincipal50)
        Iva = Imposto.BUSCAR_UM_IMPOSTO_POR_CODIGO(StPrincipal50, Produto50.CodigoDoImposto)
        ' VAT applies only when the tax rate is above zero, so a 0 % tax stores False in ValeIVA.
        Dim ValeIVA As Boolean = Iva.TaxaDoImposto > 0
        Dim NomeDoImposto As String = Iva.DescricaoDoImposto
        Dim CodigoDoImpostoAGT As String = Iva.CodigoDoImpostoAGT1
        Dim TaxaDoImposto As Double = Iva.TaxaDoImposto

        ' The comparison yields a Boolean that is kept as the text "True" or "False"; CBool turns
        ' it back before binding.
        Dim EmPromocao As String = Produto50.DescontoDePromocao > 0

        Dim Categoria As New ProdutoMicroCategoria22(StPrincipal50)
        Categoria = ProdutoMicroCategoria22.Busca_uma_Categoria_por_codigo(StPrincipal50, Produto50.Codigocategoria)
        Dim EssaCategoriaExpira As String = Categoria.Expira
        Dim NomeDaCategoria As String = Categoria.Designacao

        Dim TipoItemMaiusculo As String = UCase(Produto50.TipoDeItem)
        ' Any type other than PRODUTO, VD or P counts as a service, an empty type included.
        Dim EhServico As Boolean = TipoItemMaiusculo <> "PRODUTO" And TipoItemMaiusculo <> "VD" And TipoItemMaiusculo <> "P"


        Dim Motivo As New MotivoDeIsencao(StPrincipal50)
        Motivo = MotivoDeIsencao.BUSCAR_UM_MOTIVO_POR_CODIGO(StPrincipal50, Produto50.CodigoMotivo)
        Dim DesignacaoDoMotivo As String = Motivo.DescricaoCompleta


        Dim Unidade As New UnidadeProduto
        Unidade = UnidadeProduto.BUSCAR_UMA_UNIDADE(StPrincipal50, Produto50.CodigoUnidadeProduto)
        Dim ApelidoDaUnidade As String = Unidade.Abreviatura
        Dim NomeDaUnidade As String = Unidade.Designacao


        ' Always False here, so both statements write False to this column.
        Dim AutoActualizarPrecoCoEstoque As Boolean = False
        Dim CodigoDeBarras As String = SoProduto50.CodigoDeBarras
        Dim CodigoProdutoExterno As String = SoProduto50.CodigoManual

        Dim CodigoModulo As String = Produto50.CodigoModulo

        Dim St As String = "Vazio"
        Dim Cn As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Cn.ConnectionString = StPrincipal50
        ' The connection is opened before the Try; the Finally block closes it on every exit,
        ' including an exception raised while binding or executing.
        Cn.Open()
        Try
        Dim Dr As OleDbDataReader

        If UCase(Produto50.CodigoProduto) = "NOVO" Then
            ' The next number comes from Buscas over the Numeracao column. It is stored in
            ' Numeracao and also turned into the text of length 7 that follows the prefix AAM.
            Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(StPrincipal50, "tb03Produtos", "Numeracao")
            Dim NumeroComoTexto As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 7)
            Dim NovoCodigo As String = "AAM" & NumeroComoTexto
            ' A barcode or external code that is empty, or "VAZIO" or "NOVO" in any case, takes
            ' the generated code, so both columns are filled.
            If SoProduto50.CodigoDeBarras = "" Or UCase(SoProduto50.CodigoDeBarras) = "VAZIO" Or UCase(SoProduto50.CodigoDeBarras) = "NOVO" Then
                CodigoDeBarras = NovoCodigo
            End If
            If SoProduto50.CodigoManual = "" Or UCase(SoProduto50.CodigoManual) = "VAZIO" Or UCase(SoProduto50.CodigoManual) = "NOVO" Then
                CodigoProdutoExterno = NovoCodigo
            End If
            ' New rows start with zero stock, and both the registration and expiry dates are
            ' today's date.
            Dim Stock As Integer = 0
            Dim DataExpiracao As Date = Now.Date
            Dim ProdutoExpira As Boolean = False
            Dim DataRegisto As Date = Now.Date

            ' Col1 to Col17 list 49 columns and V1 to V17 give 49 placeholders; Col18 to Col20 and
            ' V18 to V20 are empty and add nothing. A column added here needs a matching ? and an
            ' AdicionarParametro call in the same position.
            Dim Col1 As String = "Numeracao, CodigoMicroCategoriaProduto, CodigoProduto,"
            Dim Col2 As String = "Designacao, CodigoUnidadeProduto, QuantidadeGrossista,"
            Dim Col3 As String = "StockMinimo, StockMaximo, Comentario,"
            Dim Col4 As String = "PrecoDeVenda, LimitePreventivo, CodigoDeBarras,"
            Dim Col5 As String = "MetodoCusteio, CriterioDoPreco, CodigoCriterioDoPreco,"
            Dim Col6 As String = "ValeIVA, Excluido, AutoActualizarPrecoCoEstoque,"
            Dim Col7 As String = "TaxaDeLucro, CaracterizacaoAduaneira, NumeroOnu,"
            Dim Col8 As String = "PrecoFixoDeCompra, DataRegisto, EmPromocao,"
            Dim Col9 As String = "DescontoDePromocao, DescontoDePromocaoUnidade, CodigoDoImposto,"
            Dim Col10 As String = "CodigoDoImpostoAGT, CodigoMotivo, TaxaDoImposto,"
            Dim Col11 As String = "DesignacaoDoMotivo, TempoDeGarantia, NomeDoImposto,"
            Dim Col12 As String = "CodigoCategoriaImpostoAGT, CodigoProdutoExterno, EstoqueActual,"
            Dim Col13 As String = "EssaCategoriaExpira, NomeDaCategoria, NomeDaUnidade,"
            Dim Col14 As String = "ApelidoDaUnidade, DataExpiracao, EhServico,"
            Dim Col15 As String = "CodigoModulo, CodigoTipoRetencao, PossuiRetencaoNaFonte,"
            Dim Col16 As String = "TaxaRetencaoNaFonte, NomeRetencaoNaFonte, CodigoTipoRetencaoAGT,"
            Dim Col17 As String = "DescricaoRetencaoAGT"
            Dim Col18 As String = ""
            Dim Col19 As String = ""
            Dim Col20 As String = ""
            Dim V1 As String = "?, ?, ?,"
            Dim V2 As String = "?, ?, ?,"
            Dim V3 As String = "?, ?, ?,"
            Dim V4 As String = "?, ?, ?,"
            Dim V5 As String = "?, ?, ?,"
            Dim V6 As String = "?, ?, ?,"
            Dim V7 As String = "?, ?, ?,"
            Dim V8 As String = "?, ?, ?,"
            Dim V9 As String = "?, ?, ?,"
            Dim V10 As String = "?, ?, ?,"
            Dim V11 As String = "?, ?, ?,"
            Dim V12 As String = "?, ?, ?,"
            Dim V13 As String = "?, ?, ?,"
            Dim V14 As String = "?, ?, ?,"
            Dim V15 As String = "?, ?, ?,"
            Dim V16 As String = "?, ?, ?,"
            Dim V17 As String = "?"
            Dim V18 As String = ""
            Dim V19 As String = ""
            Dim V20 As String = ""

            Dim Col As String = Col1 & Col2 & Col3 & Col4 & Col5 & Col6 & Col7 & Col8 & Col9 & Col10 & Col11 & Col12 & Col13 & Col14 & Col15 & Col16 & Col17 & Col18 & Col19 & Col20
            Dim Val As String = V1 & V2 & V3 & V4 & V5 & V6 & V7 & V8 & V9 & V10 & V11 & V12 & V13 & V14 & V15 & V16 & V17 & V18 & V19 & V20
            Dim Sql As String = "INSERT INTO tb03Produtos (" & Col & ") VALUES (" & Val & ")"
            Cmd.CommandText = Sql
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cn

            ' The binding order mirrors the column list. The 17th value, ProdutoExpira, is always
            ' False and lands in the Excluido column, so a new product starts not excluded.
            AdicionarParametro(Cmd, Numeracao)
            AdicionarParametro(Cmd, Produto50.Codigocategoria)
            AdicionarParametro(Cmd, NovoCodigo)
            AdicionarParametro(Cmd, Produto50.Designacao)
            AdicionarParametro(Cmd, Produto50.CodigoUnidadeProduto)
            AdicionarParametro(Cmd, SoProduto50.QuantidadeGrossista)
            AdicionarParametro(Cmd, SoProduto50.StockMinimo)
            AdicionarParametro(Cmd, SoProduto50.StockMaximo)
            AdicionarParametro(Cmd, Produto50.Comentario)
            AdicionarParametro(Cmd, CStr(Produto50.PrecoDeVendaBruto))
            AdicionarParametro(Cmd, SoProduto50.LimitePreventivo)
            AdicionarParametro(Cmd, CodigoDeBarras)
            AdicionarParametro(Cmd, SoProduto50.MetodoCusteio)
            AdicionarParametro(Cmd, SoProduto50.CriterioDoPreco)
            AdicionarParametro(Cmd, SoProduto50.CodigoCriterioDoPreco)
            AdicionarParametro(Cmd, ValeIVA)
            AdicionarParametro(Cmd, ProdutoExpira)
            AdicionarParametro(Cmd, AutoActualizarPrecoCoEstoque)
            AdicionarParametro(Cmd, SoProduto50.TaxaDeLucro)
            AdicionarParametro(Cmd, Produto50.CaracterizacaoAduaneira)
            AdicionarParametro(Cmd, Produto50.NumeroOnu)
            AdicionarParametro(Cmd, CStr(SoProduto50.PrecoFixoDeCompra))
            ' Dates and prices are sent as text via CStr, so their format follows the current
            ' culture and the database must convert them back.
            AdicionarParametro(Cmd, CStr(DataRegisto))
            AdicionarParametro(Cmd, CBool(EmPromocao))
            AdicionarParametro(Cmd, Produto50.DescontoDePromocao)
            AdicionarParametro(Cmd, Produto50.DescontoDePromocaoUnidade)
            AdicionarParametro(Cmd, Produto50.CodigoDoImposto)
            AdicionarParametro(Cmd, CodigoDoImpostoAGT)
            AdicionarParametro(Cmd, Produto50.CodigoMotivo)
            AdicionarParametro(Cmd, CStr(TaxaDoImposto))
            AdicionarParametro(Cmd, DesignacaoDoMotivo)
            AdicionarParametro(Cmd, Produto50.TempoDeGarantia)
            AdicionarParametro(Cmd, NomeDoImposto)
            AdicionarParametro(Cmd, Produto50.CodigoCategoriaImpostoAGT)
            AdicionarParametro(Cmd, CodigoProdutoExterno)
            AdicionarParametro(Cmd, Stock)
            ' CBool needs Categoria.Expira to be text that converts to a Boolean, such as True,
            ' False or a number; other text raises an exception.
            AdicionarParametro(Cmd, CBool(EssaCategoriaExpira))
            AdicionarParametro(Cmd, NomeDaCategoria)
            AdicionarParametro(Cmd, NomeDaUnidade)
            AdicionarParametro(Cmd, ApelidoDaUnidade)
            AdicionarParametro(Cmd, CStr(DataExpiracao))
            AdicionarParametro(Cmd, EhServico)
            AdicionarParametro(Cmd, CodigoModulo)
            AdicionarParametro(Cmd, CodigoTipoRetencao)
            AdicionarParametro(Cmd, PossuiRetencaoNaFonte)
            AdicionarParametro(Cmd, CStr(TaxaRetencaoNaFonte))
            AdicionarParametro(Cmd, NomeRetencaoNaFonte)
            AdicionarParametro(Cmd, CodigoTipoRetencaoAGT)
            AdicionarParametro(Cmd, DescricaoRetencaoAGT)

            ' The insert runs through ExecuteReader, and its result is not read.
            Dr = Cmd.ExecuteReader
            Cn.Close()
            St = NovoCodigo
            Return St
        Else
            ' On update, the fallback for an empty, VAZIO or NOVO barcode or external code is the
            ' existing product code, not a newly generated one.
            If SoProduto50.CodigoDeBarras = "" Or UCase(SoProduto50.CodigoDeBarras) = "VAZIO" Or UCase(SoProduto50.CodigoDeBarras) = "NOVO" Then
                CodigoDeBarras = Produto50.CodigoProduto
            End If
            If SoProduto50.CodigoManual = "" Or UCase(SoProduto50.CodigoManual) = "VAZIO" Or UCase(SoProduto50.CodigoManual) = "NOVO" Then
                CodigoProdutoExterno = Produto50.CodigoProduto
            End If

            ' An update never writes Numeracao, CodigoProduto, DataRegisto, Excluido,
            ' EstoqueActual or DataExpiracao. It also leaves the copied names of the category and
            ' unit, and the tax category's AGT code, as they were stored on insert.
            Dim Col1 As String = "CodigoMicroCategoriaProduto = ?, Designacao = ?, CodigoUnidadeProduto = ?,"
            Dim Col2 As String = "QuantidadeGrossista = ?, StockMinimo = ?, StockMaximo = ?,"
            Dim Col3 As String = "Comentario = ?, PrecoDeVenda = ?, LimitePreventivo = ?,"
            Dim Col4 As String = "CodigoDeBarras = ?, MetodoCusteio = ?, CriterioDoPreco = ?,"
            Dim Col5 As String = "CodigoCriterioDoPreco = ?, ValeIVA = ?, AutoActualizarPrecoCoEstoque = ?,"
            Dim Col6 As String = "TaxaDeLucro = ?, CaracterizacaoAduaneira = ?, NumeroOnu = ?,"
            Dim Col7 As String = "PrecoFixoDeCompra = ?, EmPromocao = ?, DescontoDePromocao = ?,"
            Dim Col8 As String = "DescontoDePromocaoUnidade = ?, CodigoDoImposto = ?, CodigoDoImpostoAGT = ?, CodigoMotivo = ?,"
            Dim Col9 As String = "TaxaDoImposto = ?, DesignacaoDoMotivo = ?, TempoDeGarantia = ?, NomeDoImposto = ?, CodigoProdutoExterno = ?,"
            Dim Col10 As String = "EhServico = ?, CodigoModulo = ?, CodigoTipoRetencao = ?,"
            Dim Col11 As String = "PossuiRetencaoNaFonte = ?, TaxaRetencaoNaFonte = ?, NomeRetencaoNaFonte = ?,"
            Dim Col12 As String = "CodigoTipoRetencaoAGT = ?, DescricaoRetencaoAGT = ?"

            ' Col8 and Col9 hold four and five columns rather than three.
            Dim Col As String = Col1 & Col2 & Col3 & Col4 & Col5 & Col6 & Col7 & Col8 & Col9 & Col10 & Col11 & Col12
            ' Only the row whose CodigoProduto equals the caller's code is updated.
            Dim Cri As String = "CodigoProduto = ?"
            Dim Sql As String = "UPDATE tb03Produtos SET " & Col & " WHERE " & Cri
            Cmd.CommandText = Sql
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cn

            ' The 38 SET values must follow the order of Col1 to Col12, and the code for the WHERE
            ' clause must stay last.
            AdicionarParametro(Cmd, Produto50.Codigocategoria)
            AdicionarParametro(Cmd, Produto50.Designacao)
            AdicionarParametro(Cmd, Produto50.CodigoUnidadeProduto)
            AdicionarParametro(Cmd, SoProduto50.QuantidadeGrossista)
            AdicionarParametro(Cmd, SoProduto50.StockMinimo)
            AdicionarParametro(Cmd, SoProduto50.StockMaximo)
            AdicionarParametro(Cmd, Produto50.Comentario)
            AdicionarParametro(Cmd, CStr(Produto50.PrecoDeVendaBruto))
            AdicionarParametro(Cmd, SoProduto50.LimitePreventivo)
            AdicionarParametro(Cmd, CodigoDeBarras)
            AdicionarParametro(Cmd, SoProduto50.MetodoCusteio)
            AdicionarParametro(Cmd, SoProduto50.CriterioDoPreco)
            AdicionarParametro(Cmd, SoProduto50.CodigoCriterioDoPreco)
            AdicionarParametro(Cmd, ValeIVA)
            AdicionarParametro(Cmd, AutoActualizarPrecoCoEstoque)
            AdicionarParametro(Cmd, SoProduto50.TaxaDeLucro)
            AdicionarParametro(Cmd, Produto50.CaracterizacaoAduaneira)
            AdicionarParametro(Cmd, Produto50.NumeroOnu)
            AdicionarParametro(Cmd, CStr(SoProduto50.PrecoFixoDeCompra))
            AdicionarParametro(Cmd, CBool(EmPromocao))
            AdicionarParametro(Cmd, Produto50.DescontoDePromocao)
            AdicionarParametro(Cmd, Produto50.DescontoDePromocaoUnidade)
            AdicionarParametro(Cmd, Produto50.CodigoDoImposto)
            AdicionarParametro(Cmd, CodigoDoImpostoAGT)
            AdicionarParametro(Cmd, Produto50.CodigoMotivo)
            AdicionarParametro(Cmd, CStr(TaxaDoImposto))
            AdicionarParametro(Cmd, DesignacaoDoMotivo)
            AdicionarParametro(Cmd, Produto50.TempoDeGarantia)
            AdicionarParametro(Cmd, NomeDoImposto)
            AdicionarParametro(Cmd, CodigoProdutoExterno)
            AdicionarParametro(Cmd, EhServico)
            AdicionarParametro(Cmd, CodigoModulo)
            AdicionarParametro(Cmd, CodigoTipoRetencao)
            AdicionarParametro(Cmd, PossuiRetencaoNaFonte)
            AdicionarParametro(Cmd, CStr(TaxaRetencaoNaFonte))
            AdicionarParametro(Cmd, NomeRetencaoNaFonte)
            AdicionarParametro(Cmd, CodigoTipoRetencaoAGT)
            AdicionarParametro(Cmd, DescricaoRetencaoAGT)
            ' Bound last because it fills the single ? in the WHERE clause.
            AdicionarParametro(Cmd, Produto50.CodigoProduto)

            Dr = Cmd.ExecuteReader
            Dim x1 = Dr.RecordsAffected
            Cn.Close()

            St = Produto50.CodigoProduto
            Return St
        End If
        Finally
            Cn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Shows the net price: the gross price minus the discount, plus VAT at the rate shown in
    ''' TaxaIva50. Example: gross 1000, discount 10 with unit %, and rate 14 give a discount of 100,
    ''' 900 before VAT, VAT of 126 and a net price of 1026 shown in AOA format.
    ''' </summary>
    Public Shared Sub CALCULAR_PRECO_NO_FORMULARIO(ByVal St50 As String, Precobruto50 As TextBox, Desconto50 As TextBox, UnidadeDesconto50 As ComboBox, TaxaIva50 As ToolStripStatusLabel, LegendaPrecoLiquido50 As Label)
        ' The status label text is converted implicitly, so it must hold a number.
        Dim TaxaIva As Double = TaxaIva50.Text
        Dim TaxaIvaFormatada = Converter.COLOCAR_NO_FORMATO_CLIENTE(TaxaIva, True, "%", 4)

        Dim PrecoBruto As Double = 0
        ' A missing or blank gross price counts as 0, and a missing or blank discount likewise
        ' leaves the discount at 0.
        If Precobruto50 IsNot Nothing AndAlso Precobruto50.Text.Trim() <> "" Then
            PrecoBruto = Precobruto50.Text
        End If

        Dim Desconto As Double = 0
        Dim DescontoCalculado As Double = 0
        If Desconto50 IsNot Nothing AndAlso Desconto50.Text.Trim() <> "" Then
            Desconto = Desconto50.Text
            DescontoCalculado = Desconto
            ' Any unit other than % treats the discount as an amount, so gross 1000 with discount
            ' 50 gives 950 before VAT. The unit box is read only when a discount was entered.
            If UCase(UnidadeDesconto50.Text) = "%" Then
                DescontoCalculado = PrecoBruto * Desconto / 100
            End If
        End If

        Dim PrecoAntesDeIva As Double = PrecoBruto - DescontoCalculado
        Dim Iva As Double = PrecoAntesDeIva * TaxaIva / 100
        Dim PrecoLiquido As Double = PrecoAntesDeIva + Iva

        Dim PrecoLiquidoFormatado As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(PrecoLiquido, True, "AOA", 4)
        LegendaPrecoLiquido50.Text = PrecoLiquidoFormatado

    End Sub
    ''' <summary>
    ''' Works in one of two directions chosen by the radio buttons. From a known sale price it fills
    ''' in the profit rate; otherwise it fills in the sale price from a known rate.
    ''' </summary>
    Public Shared Sub CALCULAR_TAXA_DE_LUCRO(ByVal St50 As String, ByVal PrecoCompra50 As TextBox, ByVal PrecoVenda50 As TextBox, ByVal TaxaLucro50 As TextBox, ByVal ConhecoPreco50 As RadioButton, ByVal ConhecoTaxa50 As RadioButton)

        ' All three boxes are converted to Double before the branch, so each must hold a number
        ' even though only two are used.
        Dim PrecoCompra As Double = PrecoCompra50.Text
        Dim PrecoVenda As Double = PrecoVenda50.Text
        Dim Taxa As Double = TaxaLucro50.Text
        If ConhecoPreco50.Checked = True Then
            Dim PrecoVd As Double = PrecoVenda
            Dim Lucro As Double = PrecoVd - PrecoCompra
            ' The rate is profit over purchase price: buying at 80 and selling at 100 gives 20 /
            ' 80 * 100 = 25. A purchase price of 0 makes Double division give Infinity, or NaN
            ' when the sale price is also 0, and that text is written to the box.
            Dim NovaTaxa As Double = Lucro / PrecoCompra * 100
            TaxaLucro50.Text = NovaTaxa
        Else
            Dim TaxLucro As Double = Taxa
            ' The reverse of the branch above: purchase 80 at rate 25 gives a profit of 20 and a
            ' sale price of 100.
            Dim Lucro As Double = PrecoCompra * TaxLucro / 100
            Dim PreVenda As Double = PrecoCompra + Lucro
            PrecoVenda50.Text = PreVenda
        End If

    End Sub
End Class
