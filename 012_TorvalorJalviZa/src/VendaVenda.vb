''' <summary>
''' VendaVenda holds one sale document's header and totals, and its shared read method fills it from
''' one row of tb03VendasMercadoria. The caller passes an OLE DB connection string and a sale code,
''' and gets back a new instance or Nothing when no row matches. The constructor's defaults stay in
''' place through the read, because the method builds its result with New and never reads those
''' three properties from the table. Most header fields are strings, while most totals are Double,
''' so each value read from the row is converted to the type of the property it fills.
''' </summary>
Public Class VendaVenda
    ''' <summary>
    ''' The method never reads NomeMoeda, PrazoVencimentoPadrao or AgtFoiSubmetidoNaFeEN, so every
    ''' loaded sale keeps these values. They are stored as text, not as numbers or Booleans.
    ''' </summary>
    Public Sub New()
        NomeMoeda = "KZ"
        PrazoVencimentoPadrao = "7"
        AgtFoiSubmetidoNaFeEN = "True"
    End Sub
    ''' <summary>
    ''' This total is a String, unlike the Double totals below, so the numeric column value is
    ''' turned into text when loaded.
    ''' </summary>
    Public Property GlobalValorVendaBruta As String
    Public Property GlobalValorDescontoComercial As Double
    Public Property GlobalValorLiquidoSemImposto As Double
    Public Property GlobalValorImpostoIVA As Double
    Public Property GlobalValorImpostoExtra As Double
    Public Property GlobalValorImpostoTotal As Double
    Public Property GlobalValorLiquidoComImposto As Double
    Public Property GlobalValorRetencaoNaFonte As Double
    Public Property GlobalValorRetencaoExtra As Double
    Public Property GlobalValorRetencaoTotal As Double
    Public Property lobalValorDescontoFinanceiro As Double
    ''' <summary>
    ''' Filled from the ValorLiquidoEntregue column, not from a column of the same name.
    ''' </summary>
    Public Property GlobalValorEntregue As Double
    Public Property GlobalValorLiquidoPorPagar As Double
    Public Property GlobalValorLiquidadoNaFactura As Double
    Public Property GlobalValorPorPagarDepois As Double
    ''' <summary>
    ''' No column feeds this value, so a loaded sale always has 0 here unless the caller sets it.
    ''' </summary>
    Public Property GlobalAdiantamentos As Double = 0
    Public Property AgtCodigoRequisicaoNaFE As String
    Public Property QuadroDeImpostosJSON As String
    Public Property QuadroDeRetencoesJSON As String
    Public Property QuadroDeIsencoesJSON As String
    Public Property QuadroDePagamentosJSON As String
    Public Property CodigoCliente As String
    Public Property DataRegistoDiario As String
    Public Property PrazoEmDias As String
    Public Property Username As String
    Public Property ValorCliente As String
    Public Property ValorCaixa As String
    Public Property ValorBanco As String
    Public Property NomeCliente As String
    Public Property TaxaJuros As String
    Public Property NumeroDePrestacoes As String
    Public Property Confirmada As String
    Public Property EstadoDoDocumento As String
    Public Property TipoDeEmissao As String
    Public Property NifDoCliente As String
    Public Property TelefoneDoCliente As String
    Public Property CodigoDoDocumentoNoSaft As String
    Public Property NomeCompletoDoUtilizador As String
    Public Property QuatroDigitosDoHash As String
    Public Property DataEnvioDaMercadoria As String
    Public Property CodigoMoeda As String
    Public Property NomeMoeda As String
    Public Property TaxaDeCambio As String
    Public Property ClienteEndereco As String
    Public Property ClienteEmail As String
    Public Property ProgramadorInfoCertificado As String
    Public Property ProgramadorInfoPublicidade As String
    Public Property Comentario1 As String
    Public Property Comentario2 As String
    ''' <summary>
    ''' Loaded by converting the DataRegistoDiario text, so it only gets a value if that text is a
    ''' date the current culture can parse.
    ''' </summary>
    Public Property DataHoraVenda As Date
    Public Property PrazoVencimentoPadrao As String
    Public Property AgtFoiSubmetidoNaFeEN As String
    'PROCEDIMENTO READ
    Public Shared Function BUSCAR_UM_DETALHE_DE_VENDA_POR_CODIGO11(St50 As String, IdvendaJalnevan50 As String) As VendaVenda

        ' St50 is the full OLE DB connection string and IdvendaJalnevan50 is the sale code. The
        ' method opens the connection, builds one SELECT, reads at most one row and copies it
        ' column by column into a new instance before closing.
        Dim Conl11Read As New OleDb.OleDbConnection
        Dim Comml11Read As New OleDb.OleDbCommand
        'Preenchendo a String de ligação
        Conl11Read.ConnectionString = St50
        Conl11Read.Open()
        Dim Readerl11 As OleDb.OleDbDataReader
        ' The fragments are joined with no separator, so each one ends in a comma and only the
        ' last has none. For example, "ValorCaixa," + " ValorBanco," gives "ValorCaixa,
        ' ValorBanco,". A fragment added after Atributo14 would need a comma before it.
        Dim Atributo01_l11 As String = "CodigoCliente, NomeCliente, DataRegistoDiario,"              '01
        Dim Atributo02_l11 As String = "PrazoEmDias, Username, ValorCliente, ValorCaixa,"            '02 
        Dim Atributo03_l11 As String = " ValorBanco,"             '03
        Dim Atributo04_l11 As String = " TaxaJuros, NumeroDePrestacoes, Confirmada,"                 '04  
        Dim Atributo05_l11 As String = " EstadoDoDocumento, TipoDeEmissao, NifDoCliente, TelefoneDoCliente," '05   
        Dim Atributo06_l11 As String = " CodigoDoDocumentoNoSaft, NomeCompletoDoUtilizador, QuatroDigitosDoHash, DataEnvioDaMercadoria," '06   
        Dim Atributo07_l11 As String = " CodigoMoeda, TaxaDeCambio, Observaca1, Observaca2," '07   
        Dim Atributo08_l11 As String = "MoradaDoCliente, " '08
        Dim Atributo09_l11 As String = " GlobalValorVendaBruta, GlobalValorDescontoComercial, GlobalValorLiquidoSemImposto, GlobalValorImpostoIVA," '09
        Dim Atributo10_l11 As String = " GlobalValorImpostoExtra, GlobalValorImpostoTotal, GlobalValorLiquidoComImposto, GlobalValorRetencaoNaFonte," '10
        Dim Atributo11_l11 As String = "GlobalValorRetencaoExtra, GlobalValorRetencaoTotal, GlobalValorDescontoFinanceiro, GlobalValorLiquidoPorPagar," '11
        Dim Atributo12_l11 As String = "GlobalValorLiquidadoNaFactura, GlobalValorPorPagarDepois, AgtCodigoRequisicaoNaFE," '12
        Dim Atributo13_l11 As String = " QuadroDeImpostosJSON, QuadroDeRetencoesJSON, QuadroDeIsencoesJSON, QuadroDePagamentosJSON," '13
        Dim Atributo14_l11 As String = "ValorLiquidoEntregue" '14
        Dim Atributo15_l11 As String = ""
        ' Every column read by name further down must appear in this list, or that read fails at
        ' run time.
        Dim AtributosGenetal_l11 As String = Atributo01_l11 + Atributo02_l11 + Atributo03_l11 + Atributo04_l11 + Atributo05_l11 + Atributo06_l11 +
            Atributo07_l11 + Atributo08_l11 + Atributo09_l11 + Atributo10_l11 + Atributo11_l11 + Atributo12_l11 + Atributo13_l11 + Atributo14_l11 + Atributo15_l11
        ' OLE DB binds parameters by position, not name. This single ? takes the first parameter
        ' added to the command, whatever name it is given.
        Dim condicion01_l11 As String = " WHERE CodigoVenda = ?"
        Dim Condicion02_l11 As String = ""
        Dim CondicionesGeneral_l11 As String = condicion01_l11 + Condicion02_l11
        Dim comando_l11 As String = "SELECT " & AtributosGenetal_l11 & " FROM tb03VendasMercadoria" & CondicionesGeneral_l11 & ""
        Comml11Read.CommandText = comando_l11
        Comml11Read.CommandType = CommandType.Text
        ' A Nothing code becomes an empty string, so the query then looks for rows whose
        ' CodigoVenda is empty instead of receiving a null value.
        Comml11Read.Parameters.AddWithValue("@CodigoVenda", If(IdvendaJalnevan50, ""))
        Comml11Read.Connection = Conl11Read
        Readerl11 = Comml11Read.ExecuteReader
        ' Only the first matching row is used; CodigoVenda is expected to identify a single sale.
        ' A code that matches no row gives Nothing.
        If Not Readerl11.Read() Then
            Conl11Read.Close()
            Return Nothing
        End If
        Dim ItemRetornado_l11 = New VendaVenda()


        ' Each value comes out of the reader as Object and is converted to the property's type on
        ' assignment. Columns are fetched by name, so their order in the SELECT does not matter
        ' here.
        ItemRetornado_l11.CodigoCliente = Readerl11("CodigoCliente")
        ItemRetornado_l11.NomeCliente = Readerl11("NomeCliente")
        ItemRetornado_l11.DataRegistoDiario = Readerl11("DataRegistoDiario")
        ItemRetornado_l11.PrazoEmDias = Readerl11("PrazoEmDias")
        ItemRetornado_l11.Username = Readerl11("Username")
        ItemRetornado_l11.ValorCliente = Readerl11("ValorCliente")
        ItemRetornado_l11.ValorCaixa = Readerl11("ValorCaixa")
        ItemRetornado_l11.ValorBanco = Readerl11("ValorBanco")
        ItemRetornado_l11.TaxaJuros = Readerl11("TaxaJuros")
        ItemRetornado_l11.NumeroDePrestacoes = Readerl11("NumeroDePrestacoes")
        ItemRetornado_l11.Confirmada = Readerl11("Confirmada")
        ItemRetornado_l11.EstadoDoDocumento = Readerl11("EstadoDoDocumento")
        ItemRetornado_l11.TipoDeEmissao = Readerl11("TipoDeEmissao")
        ItemRetornado_l11.NifDoCliente = Readerl11("NifDoCliente")
        ItemRetornado_l11.TelefoneDoCliente = Readerl11("TelefoneDoCliente")
        ItemRetornado_l11.CodigoDoDocumentoNoSaft = Readerl11("CodigoDoDocumentoNoSaft")
        ItemRetornado_l11.NomeCompletoDoUtilizador = Readerl11("NomeCompletoDoUtilizador")
        ItemRetornado_l11.QuatroDigitosDoHash = Readerl11("QuatroDigitosDoHash")
        ItemRetornado_l11.DataEnvioDaMercadoria = Readerl11("DataEnvioDaMercadoria")
        ItemRetornado_l11.CodigoMoeda = Readerl11("CodigoMoeda")
        ItemRetornado_l11.TaxaDeCambio = Readerl11("TaxaDeCambio")
        ItemRetornado_l11.GlobalValorEntregue = Readerl11("ValorLiquidoEntregue")
        ' The Observaca1 and Observaca2 columns fill the two comment properties.
        ItemRetornado_l11.Comentario1 = Readerl11("Observaca1")
        ItemRetornado_l11.Comentario2 = Readerl11("Observaca2")
        ' The client's address comes from MoradaDoCliente.
        ItemRetornado_l11.ClienteEndereco = Readerl11("MoradaDoCliente")
        ' The table does not supply e-mail, so every loaded sale gets this fixed text.
        ItemRetornado_l11.ClienteEmail = "Vazio"
        ' This must stay after the DataRegistoDiario assignment above, because it converts that
        ' property's text. Moving it earlier would convert Nothing instead of the row's value.
        ItemRetornado_l11.DataHoraVenda = ItemRetornado_l11.DataRegistoDiario
        ' The numeric column is stored as text in this String property.
        ItemRetornado_l11.GlobalValorVendaBruta = Readerl11("GlobalValorVendaBruta")
        ItemRetornado_l11.GlobalValorDescontoComercial = Readerl11("GlobalValorDescontoComercial")
        ItemRetornado_l11.GlobalValorLiquidoSemImposto = Readerl11("GlobalValorLiquidoSemImposto")
        ItemRetornado_l11.GlobalValorImpostoIVA = Readerl11("GlobalValorImpostoIVA")
        ItemRetornado_l11.GlobalValorImpostoExtra = Readerl11("GlobalValorImpostoExtra")
        ItemRetornado_l11.GlobalValorImpostoTotal = Readerl11("GlobalValorImpostoTotal")
        ItemRetornado_l11.GlobalValorLiquidoComImposto = Readerl11("GlobalValorLiquidoComImposto")
        ItemRetornado_l11.GlobalValorRetencaoNaFonte = Readerl11("GlobalValorRetencaoNaFonte")
        ItemRetornado_l11.GlobalValorRetencaoExtra = Readerl11("GlobalValorRetencaoExtra")
        ItemRetornado_l11.GlobalValorRetencaoTotal = Readerl11("GlobalValorRetencaoTotal")
        ' The GlobalValorDescontoFinanceiro column goes into the property named
        ' lobalValorDescontoFinanceiro. Code that reads this value must use that property name.
        ItemRetornado_l11.lobalValorDescontoFinanceiro = Readerl11("GlobalValorDescontoFinanceiro")
        ItemRetornado_l11.GlobalValorLiquidoPorPagar = Readerl11("GlobalValorLiquidoPorPagar")
        ItemRetornado_l11.GlobalValorLiquidadoNaFactura = Readerl11("GlobalValorLiquidadoNaFactura")
        ItemRetornado_l11.GlobalValorPorPagarDepois = Readerl11("GlobalValorPorPagarDepois")
        ' The request code and the four JSON tables are copied as raw text and are not parsed
        ' here.
        ItemRetornado_l11.AgtCodigoRequisicaoNaFE = Readerl11("AgtCodigoRequisicaoNaFE")
        ItemRetornado_l11.QuadroDeImpostosJSON = Readerl11("QuadroDeImpostosJSON")
        ItemRetornado_l11.QuadroDeRetencoesJSON = Readerl11("QuadroDeRetencoesJSON")
        ItemRetornado_l11.QuadroDeIsencoesJSON = Readerl11("QuadroDeIsencoesJSON")
        ItemRetornado_l11.QuadroDePagamentosJSON = Readerl11("QuadroDePagamentosJSON")
        ' Both properties get fixed text rather than table data, so every loaded sale carries the
        ' same values.
        ItemRetornado_l11.ProgramadorInfoCertificado = "Exposição"
        ItemRetornado_l11.ProgramadorInfoPublicidade = "Exposição"
        ' The connection is closed only after every column has been read, because the reader needs
        ' the open connection.
        Conl11Read.Close()
        ' The caller gets a fresh instance holding the row values, the constructor's three
        ' defaults and the fixed texts set above.
        Return ItemRetornado_l11
    End Function

End Class
