Imports System.Data.OleDb
Imports Torvalor.ACCESS
Imports Eldatix

Public Class ImprimirRetencaoNaFONTE
    Public Property NumeroOrdem As String   ' Propriedade a ser enviada 01
    Public Property CabecalhoParaHorizontal As String   ' Propriedade a ser enviada'
    Public Property NomeEmpresa As String   ' Propriedade a ser enviada    
    Public Property TituloRelatorio As String   ' Propriedade a ser enviada  
    Public Property NomeResponsavel As String   ' Propriedade a ser enviada
    Public Property DataAssinatura As String   ' Propriedade a ser enviada
    Public Property RodapeBublicidade As String   ' Propriedade a ser enviada
    Public Property RodapeAGT As String  ' Propriedade a ser enviada
    Public Property CaminhoDaLogo As String ' Propriedade a ser enviada
    Public Property NomeOperador As String
    Public Property CodigoVenda As String
    Public Property CodigovendaAGT As String
    Public Property NomeCliente As String
    Public Property RodapePublicidade As String
    Public Property NomeDeusuario As String
    Public Property DataRegisto As String
    Public Property DataHoraVenda As String
    Public Property CodigoTipoDocumento As String
    Public Property NomeTipoDocumento As String
    Public Property EstadoVendaSige As String
    Public Property EstadoVendaAGT As String
    Public Property ValorLiquidoDavenda As Double
    Public Property ValorLiquidoDavendaTexto As String
    Public Property NomeRetencao As String  ' Propriedade a ser enviada
    Public Property NomeRetencaoAGT As String   ' Propriedade a ser enviada 
    Public Property ValorRetencao As Double
    Public Property ValorRetencaoTexto As String
    Public Property ValorPago As Double
    Public Property ValorPagoTexto As String
    Public Property GlobalValorLiquido As Double
    Public Property GlobalValorLiquidoTexto As String
    Public Property GlobalValorRetencao As Double
    Public Property GlobalValorRetencaoTexto As String


    Public Shared Function CRIAR_LISTA(St50 As String, Username50 As String, ByVal DataInicio50 As String, ByVal DataFim50 As String, CaminhoLogo50 As String) As List(Of ImprimirRetencaoNaFONTE)


        'CRIAR UMA STRING VAZIO PARA PODER RECEBER O WHERE
        Dim ClausulaWhere As String = " WHERE "

        'ADICIONAR A DATA AO WHERE
        ClausulaWhere &= "" & _
            "(C.DataRegistoDiario BETWEEN #" & CDate(DataInicio50).ToString("MM/dd/yyyy") & "#" & _
            " AND #" & CDate(DataFim50).ToString("MM/dd/yyyy") & "#) "

        'DEFINIR TODOS OS OPERADORES QUE FEZ VENDAS
        If UCase(Username50) <> "TODOS" Then
            'ADICIONAR FILTRO DE USERNAME NO WHERE
            ClausulaWhere = ClausulaWhere & " AND C.Username = ? "
        End If

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Extrato As OleDbDataReader
        Ligacao.ConnectionString = St50
        Ligacao.Open()


        Dim NomeTabela As String = "tb03VendasMercadoria as C"

        Dim Campo01 As String = "C.GlobalValorVendaBruta, C.GlobalValorLiquidoComImposto, C.GlobalValorRetencaoTotal,"
        Dim Campo02 As String = "C.GlobalValorLiquidoPorPagar, C.NomeRetencaoNaFonte, C.DescricaoRetencaoAGT,"
        Dim Campo03 As String = "C.AgtCodigoRequisicaoNaFE,"
        Dim Campo04 As String = "C.NomeCliente, C.DataRegistoDiario, C.TipoDeEmissao,"
        ' The unqualified GlobalValorLiquidoPorPagar is the twelfth column, read below as
        ' Extrato(11) for ValorPago.
        Dim Campo05 As String = "C.CodigoDoDocumentoNoSaft, GlobalValorLiquidoPorPagar"
        Dim Campo06 As String = ""
        Dim Campo07 As String = ""
        Dim Campos As String = Campo01 & Campo02 & Campo03 & Campo04 & Campo05 & Campo06 & Campo07

        ' Because of this order, NumeroOrdem 1 goes to the most recent date.
        Dim Ordenar As String = " ORDER BY C.DataRegistoDiario DESC"

        Dim StrSQLConsulta As String = "SELECT " & Campos & " FROM " & NomeTabela & ClausulaWhere & Ordenar & ""

        Comando.CommandText = StrSQLConsulta
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' This must use the same test as the one that adds the ? to the WHERE clause. OLE DB
        ' matches parameters by position, not by name, so @Username is only a label.
        If UCase(Username50) <> "TODOS" Then
            Comando.Parameters.AddWithValue("@Username", Username50)
        End If
        Extrato = Comando.ExecuteReader

        Dim Lista As New List(Of ImprimirRetencaoNaFONTE)
        Dim Indice As Integer = 0
        Dim DataEmissao As Date

        Do While Extrato.Read
            Indice += 1

            Dim Dto As New ImprimirRetencaoNaFONTE

            Dto.NumeroOrdem = CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Indice, 3)
            ' The reader is read by position, so these indexes must follow the order of the fields
            ' in Campos. The withholding names stay Null on the program's own sales: they read as "".
            Dim GlobalVenda As Double = Extrato(0)
            Dto.ValorLiquidoDavenda = Extrato(1)
            Dto.ValorRetencao = Extrato(2)
            Dim GlobalLiquidoPorPagar As Double = Extrato(3)
            Dto.NomeRetencao = Extrato(4).ToString
            Dto.NomeRetencaoAGT = Extrato(5).ToString
            Dim CodigoNaFE As String = Extrato(6)
            Dto.NomeCliente = Extrato(7)
            DataEmissao = Extrato(8)
            ' TipoDeEmissao fills the document type code, and CodigoDoDocumentoNoSaft fills the
            ' AGT sale code.
            Dto.CodigoTipoDocumento = Extrato(9)
            Dto.CodigovendaAGT = Extrato(10)
            Dto.ValorPago = Extrato(11)


            Dto.DataHoraVenda = CStr(DataEmissao)

            Dto.ValorLiquidoDavendaTexto = COLOCAR_NO_FORMATO_CLIENTE(Dto.ValorLiquidoDavenda, False, "AOA", 4)
            Dto.ValorRetencaoTexto = COLOCAR_NO_FORMATO_CLIENTE(Dto.ValorRetencao, False, "AOA", 4)
            Dto.ValorPagoTexto = COLOCAR_NO_FORMATO_CLIENTE(Dto.ValorPago, False, "AOA", 4)

            Dto.DataRegisto = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataEmissao)
            Dto.DataHoraVenda = Dto.DataRegisto


            'enviar dados da empresa
            Dim Empresa As New DadosDaEmpresa(St50, Username50)
            Dto.CabecalhoParaHorizontal = Empresa.CabecalhoDaEmpresa 'Cabeçalho da empresa
            Dto.NomeEmpresa = UCase(Empresa.NomeEmpresa) 'Cabeçalho da empresa
            Dto.RodapeBublicidade = Empresa.InfoPublicidadeSistema 'Rodapé de publicidade 
            Dto.RodapePublicidade = Empresa.InfoPublicidadeSistema 'Rodapé de publicidade 
            Dto.RodapeAGT = Empresa.InfoCertificado 'Rodapé de AGT
            Dto.CaminhoDaLogo = CaminhoLogo50 'Logolipo da empresa
            Dto.TituloRelatorio = "CÁLCULO DA RETENÇÃO NA FONTE"

            'Enviar dados do operador
            Dto.NomeResponsavel = "" 'Nome para o rodapé
            Dto.NomeOperador = Empresa.NomeFuncionarioLogado
            Lista.Add(Dto)

        Loop

        Ligacao.Close()

        ' The period's totals, the same on every row.
        For Each Dto In Lista
            Dto.GlobalValorLiquido = Lista.Sum(Function(L) L.ValorLiquidoDavenda)
            Dto.GlobalValorLiquidoTexto = COLOCAR_NO_FORMATO_CLIENTE(Dto.GlobalValorLiquido, False, "AOA", 4)
            Dto.GlobalValorRetencao = Lista.Sum(Function(L) L.ValorRetencao)
            Dto.GlobalValorRetencaoTexto = COLOCAR_NO_FORMATO_CLIENTE(Dto.GlobalValorRetencao, False, "AOA", 4)
        Next

        Return Lista


    End Function

End Class
