' Builds the rows for a listing of issued sales documents by reading every row of
' tb03VendasMercadoria over OleDb, newest registration date first. CRIAR_LISTA opens a connection
' from the given string and builds the SELECT from column fragments. It maps each reader row by
' position onto a new ImprimirVENDASCaixa, deriving totals and their AOA text forms. The company
' object supplies the logo folder, header, name and operator, which are copied onto every record
' together with footer texts from AjudaRelatorio.
Imports System.Data.OleDb
Imports Torvalor
Imports Torvalor.Converter

''' <summary>
''' Each instance is one printable row: the sale's values from the table, the totals derived from
''' them, their formatted texts, and report-wide fields repeated on every row.
''' </summary>
Public Class ImprimirVENDASCaixa
    Public Property NumeroOrdem As String
    Public Property CabecalhoParaHorizontal As String
    Public Property NomeEmpresa As String
    Public Property TituloRelatorio As String
    Public Property NomeResponsavel As String
    Public Property DataAssinatura As String
    Public Property RodapeBublicidade As String
    Public Property RodapeAGT As String
    Public Property CaminhoDaLogo As String

    Public Property NomeOperador As String
    'CAMPOS DA VENDA
    Public Property CodigoVenda As String

    Public Property CodigovendaAGT As String

    Public Property NomeCliente As String

    Public Property ValoreVendaSemImposto As Double
    Public Property ValoreVendaSemImpostoTexto As String


    Public Property ValoreVendaComImposto As Double
    Public Property ValoreVendaComImpostoTexto As String

    Public Property ValorIVA As Double
    Public Property ValorRetencaoNaFonte As Double

    Public Property ValorPagoCaixa As Double
    Public Property ValorPagoPrazo As Double
    Public Property ValorPagoBanco As Double

    Public Property ValorPagoCaixaTexto As String
    Public Property ValorPagoPrazoTexto As String
    Public Property ValorPagoBancoTexto As String


    Public Property DataRegisto As String
    Public Property DataHoraVenda As String

    Public Property CodigoTipoDocumento As String

    Public Property NomeTipoDocumento As String

    Public Property ValorDebitado As Double
    Public Property ValorCreditado As Double
    Public Property EstadoVendaSige As String

    Public Property EstadoVendaAGT As String

    Public Property DescontoComercial As Double
    Public Property DescontoFinanceiro As Double

    Public Property DescontoTotal As Double
    Public Property ValorLiquidoDaVenda As Double
    Public Property ValorLiquidoDaVendaTexto As String

    Public Property ValorAdiantado As Double

    Public Property NomeDeusuario As String

    ''' <summary>
    ''' Returns one record per table row, so an empty table gives an empty list. St50 must be an
    ''' OleDb connection string. Open is called before the Try, so if it fails the exception
    ''' propagates and nothing is left open.
    ''' </summary>
    Public Shared Function CRIAR_LISTA(ByVal St50 As String,
                                    ByVal Empresa50 As Factura) As List(Of ImprimirVENDASCaixa)
        '----------------------------BUSCAR O CAMINHO DA LOGO DA EMPRESA----------------------------------------
        Dim CaminhoDaLogo As String = AjudaRelatorio.BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(Empresa50.CaminhoPastaDados80)
        '----------------------------PREPARAR AS VARIAVEIS DE CONSULTA----------------------------------------
        Dim Conexao50 As New OleDbConnection
        Dim instrucao50 As New OleDbCommand
        Dim readerPrincipal50 As OleDbDataReader
        '-----------------------------------------------------------------------------------------------------
        With Conexao50
            .ConnectionString = St50
            .Open()
        End With

        Dim ComandoStr50 As String

        Dim NomeTabela As String

        Dim NomeColunas2 As String


        Dim Coluna1 As String = ""
        Dim Coluna2 As String = ""
        Dim Coluna3 As String = ""
        Dim Coluna4 As String = ""
        Dim Coluna5 As String = ""

        Dim Coluna6 As String = ""

        Dim ColunaFinal As String = ""

        NomeTabela = "tb03VendasMercadoria as C"

        ' The fragments join into one comma-separated column list, so every fragment except the
        ' last ends with a comma. The reader ordinals 0 to 15 below follow this exact order, so
        ' inserting a column shifts every later index.
        Coluna1 = "C.CodigoVenda, C.NomeCliente, C.ValorVenda,"
        Coluna2 = "C.DataRegistoDiario, C.Username, C.ValorCliente,"
        Coluna3 = "C.ValorCaixa, C.ValorBanco, C.DescontoComercial,"
        Coluna4 = "C.DescontoFinanceiro, C.ImpostoDeConsumo, C.EstadoDoDocumento,"
        Coluna5 = "C.ValorAdiantado, C.TipoDeEmissao,"

        Coluna6 = "C.CodigoDoDocumentoNoSaft, C.FoiRectificada"


        NomeColunas2 = Coluna1 + Coluna2 + Coluna3 + Coluna4 + Coluna5 + Coluna6 + ColunaFinal

        Dim Where As String
        ' With Where left empty, the query has no filter and returns every sale in the table.
        Where = ""

        Dim OrdemCrecente As String = " ORDER BY C.DataRegistoDiario DESC"

        ComandoStr50 = "SELECT " + NomeColunas2 + " FROM " + NomeTabela + Where + OrdemCrecente

        ComandoStr50 = ComandoStr50 & ""
        instrucao50.CommandText = ComandoStr50
        instrucao50.CommandType = CommandType.Text
        instrucao50.Connection = Conexao50

        Try
        ' ExecuteReader sits inside the Try so that the Finally block runs. If it throws, the
        ' reader is still Nothing and only the connection is closed.
        readerPrincipal50 = instrucao50.ExecuteReader()

        Dim Lista As New List(Of ImprimirVENDASCaixa)
        Dim contador As Integer = 0
        While readerPrincipal50.Read
            contador = contador + 1

            Dim Ficha As New ImprimirVENDASCaixa

            ' Sequence numbers follow the DESC order, so the most recent sale gets 1. The 3 is
            ' passed as the target length.
            Ficha.NumeroOrdem = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(contador, 3)

            ' Values are assigned by implicit conversion from the reader's Object. A DBNull in any
            ' column raises a cast exception and no list is returned.
            Ficha.CodigoVenda = readerPrincipal50(0)
            Ficha.NomeCliente = readerPrincipal50(1)

            Ficha.ValoreVendaSemImposto = readerPrincipal50(2)
            Ficha.DataRegisto = readerPrincipal50(3)

            Ficha.NomeDeusuario = readerPrincipal50(4)

            ' Ordinal 5 (ValorCliente) is stored as the amount on credit (prazo); ordinals 6 and 7
            ' are the cash and bank amounts.
            Ficha.ValorPagoPrazo = readerPrincipal50(5)
            Ficha.ValorPagoCaixa = readerPrincipal50(6)
            Ficha.ValorPagoBanco = readerPrincipal50(7)

            Ficha.DescontoComercial = readerPrincipal50(8)
            Ficha.DescontoFinanceiro = readerPrincipal50(9)
            ' ImpostoDeConsumo is taken as the IVA amount used in the totals below.
            Ficha.ValorIVA = readerPrincipal50(10)

            ' EstadoDoDocumento, TipoDeEmissao and CodigoDoDocumentoNoSaft fill the AGT state, the
            ' document type code and the AGT code, in that order.
            Ficha.EstadoVendaAGT = readerPrincipal50(11)
            Ficha.ValorAdiantado = readerPrincipal50(12)

            Ficha.CodigoTipoDocumento = readerPrincipal50(13)

            Ficha.CodigovendaAGT = readerPrincipal50(14)

            Dim Anulado As Boolean = readerPrincipal50(15)


            ' For ValorVenda 1000, ImpostoDeConsumo 140 and DescontoComercial 50, this line gives
            ' 1140 and the next gives 1090. DescontoFinanceiro is read but is part of neither
            ' total.
            Ficha.ValoreVendaComImposto = Ficha.ValoreVendaSemImposto + Ficha.ValorIVA
            ' The sale's net value as 001 DetalheVendaResumo27 sums it: gross less commercial discount, plus IVA.
            Ficha.ValorLiquidoDaVenda = Ficha.ValoreVendaComImposto - Ficha.DescontoComercial

            ' Every amount is formatted with the same AOA arguments. The Texto properties are set
            ' only here, from values already derived, so any change to a total must come before
            ' these lines.
            Ficha.ValoreVendaSemImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Ficha.ValoreVendaSemImposto, False, "AOA", 4)
            Ficha.ValoreVendaComImpostoTexto = COLOCAR_NO_FORMATO_CLIENTE(Ficha.ValoreVendaComImposto, False, "AOA", 4)
            Ficha.ValorPagoCaixaTexto = COLOCAR_NO_FORMATO_CLIENTE(Ficha.ValorPagoCaixa, False, "AOA", 4)
            Ficha.ValorPagoBancoTexto = COLOCAR_NO_FORMATO_CLIENTE(Ficha.ValorPagoBanco, False, "AOA", 4)
            Ficha.ValorPagoPrazoTexto = COLOCAR_NO_FORMATO_CLIENTE(Ficha.ValorPagoPrazo, False, "AOA", 4)
            Ficha.ValorLiquidoDaVendaTexto = COLOCAR_NO_FORMATO_CLIENTE(Ficha.ValorLiquidoDaVenda, False, "AOA", 4)


            ' No separate time or document name is queried; both display fields reuse the stored
            ' registration date and type code.
            Ficha.DataHoraVenda = Ficha.DataRegisto
            Ficha.NomeTipoDocumento = Ficha.CodigoTipoDocumento

            '----------------------------------COLOCAR O CABECALHO - RODAPE - NOME DA EMPRESA - LOGO----------------------------------
            Ficha.CabecalhoParaHorizontal = Empresa50.CabecalhoDaEmpresa
            ' Company values are copied onto every record, so all rows carry the same header,
            ' name, footers and logo path. The logo path was looked up once, before the loop.
            Ficha.NomeEmpresa = UCase(Empresa50.NomeEmpresa)

            Ficha.RodapeBublicidade = AjudaRelatorio.CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO
            Ficha.RodapeAGT = AjudaRelatorio.CRIAR_INFORMACAO_DO_CERTIFICADO
            Ficha.CaminhoDaLogo = CaminhoDaLogo

            ' The signature date and the responsible person's name are left blank on every row.
            Ficha.DataAssinatura = ""
            Ficha.TituloRelatorio = "Listagem de Documentos Emitidos"
            Ficha.NomeResponsavel = ""
            Ficha.NomeOperador = Empresa50.NomeFuncionario
            Lista.Add(Ficha)
        End While

        Return Lista
        Finally
            ' The Finally block runs both on success and on exceptions during reading, so the
            ' connection is closed before the list or the error reaches the caller.
            If readerPrincipal50 IsNot Nothing Then readerPrincipal50.Close()
            Conexao50.Close()
        End Try
    End Function

End Class
