Imports System.Data.OleDb
Imports Newtonsoft.Json

''' <summary>
''' Reads the business database and answers in JSON. The program's HTTP server
''' (FrmMonitorFACTURACAO) sends these answers to SalesScreen; SalesScreen calls them itself when
''' its connection is not "API". St50 is the OLE DB connection string.
''' </summary>
Public Class CriaJson

    Public Shared Function CRIAR_LISTA_DE_PRODUTOS(St50 As String) As String
        Dim Lista As New List(Of BalcaoProduto)
        For Each L In LER(St50, 7, "SELECT CodigoProduto, Designacao, EstoqueActual, EhServico, PrecoDeVenda, TaxaRetencaoNaFonte, TaxaDoImposto FROM tb03Produtos WHERE Excluido = False ORDER BY Designacao")
            Lista.Add(New BalcaoProduto With {.CodigoProduto = L(0), .NomeProduto = L(1), .EstoqueActual = L(2), .EhServico = L(3), .PrecoVenda = L(4), .TaxaRetencao = L(5), .TaxaIva = L(6)})
        Next
        Return BalcaoProduto.CRIAR_JSON_apartir_da_LISTA(Lista)
    End Function

    Public Shared Function CRIAR_LISTA_DE_DETALHES(St50 As String, CodigoVenda50 As String) As String
        Dim Lista As New List(Of BalcaoDetalheVendaCompleto)
        For Each L In LER(St50, 8, "SELECT CodigoItemVenda, CodigoProduto, DesignacaoDoProduto, Quantidade, PrecoUnitario, TaxaDoImpostoDeConsumo, ValorUnitarioRetencao, DescontoComercial FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = ? ORDER BY Numeracao", CodigoVenda50)
            Lista.Add(New BalcaoDetalheVendaCompleto With {.CodigoItemVenda = L(0), .CodigoProduto = L(1), .NomeProduto = L(2), .Quantidade = L(3), .PrecoUnitario = L(4), .TaxaIva = L(5), .ValorUnitarioRetencao = L(6), .DescontoComercial = L(7)})
        Next
        Return JsonConvert.SerializeObject(Lista)
    End Function

    Public Shared Function CRIAR_JSON_DE_LISTA_DE_NOMES_DE_CLIENTES(St50 As String) As String
        Return JsonConvert.SerializeObject(LER(St50, 1, "SELECT Designacao FROM tb01Clientes WHERE Excluido = False ORDER BY Designacao").Select(Function(L) CStr(L(0))))
    End Function

    Public Shared Function CRIAR_JSON_DE_LISTA_DE_NOMES_DE_formas(St50 As String) As String
        Return JsonConvert.SerializeObject(LER(St50, 1, "SELECT Designacao FROM tb100FormasDePgmto WHERE VamosUsar = True ORDER BY Numeracao").Select(Function(L) CStr(L(0))))
    End Function

    Public Shared Function LISTAR_CLIENTES27(St50 As String) As String
        Dim Lista As New List(Of BalcaoCliente)
        For Each L In LER(St50, 3, "SELECT CodigoCliente, Designacao, TipoDeContabilidade FROM tb01Clientes WHERE Excluido = False ORDER BY Designacao")
            Lista.Add(New BalcaoCliente With {.CodigoCliente = L(0), .NomeCliente = L(1), .TipoDeContabilidade = L(2)})
        Next
        Return JsonConvert.SerializeObject(Lista)
    End Function

    ''' <summary>
    ''' Json50 is an EnvioPadrao: CodigoEntidade the client, CodigoVenda the sale. The sale takes
    ''' the client's name, tax number, phone and address.
    ''' </summary>
    Public Shared Function ACTUALIZAR_CLIENTE_NA_VENDA(St50 As String, Json50 As String) As String
        Dim Pedido = EnvioPadrao.CONVERTER_RESPOSTA_DE_JSON_PARA_CLASSE(Json50)
        Dim Cliente = LER(St50, 4, "SELECT Designacao, Contribuinte, Telefone1, Endereco FROM tb01Clientes WHERE CodigoCliente = ?", Pedido.CodigoEntidade)
        Dim Feito As Boolean = False
        If Cliente.Count = 1 Then
            Dim C = Cliente(0)
            Feito = EXECUTAR(St50, "UPDATE tb03VendasMercadoria SET CodigoCliente = ?, NomeCliente = ?, NifDoCliente = ?, TelefoneDoCliente = ?, MoradaDoCliente = ? WHERE CodigoVenda = ?",
                             Pedido.CodigoEntidade, C(0), C(1), C(2), C(3), Pedido.CodigoVenda) = 1
        End If
        Return Resposta.CRIAR_RESPOSTA_JSON(If(Feito, "Sucesso", "Falha"), Pedido.CodigoVenda)
    End Function

    ''' <summary>
    ''' The client of the sale CodigoVenda50; an unknown sale gives an empty client.
    ''' </summary>
    Public Shared Function BUSCAR_UM_CLIENTE(St50 As String, CodigoVenda50 As String) As String
        Dim Cliente As New FacturacaoElectronica.DadosDoCliente
        For Each L In LER(St50, 5, "SELECT C.CodigoCliente, C.Designacao, C.Contribuinte, C.Telefone1, C.Endereco FROM tb03VendasMercadoria AS V, tb01Clientes AS C WHERE V.CodigoCliente = C.CodigoCliente AND V.CodigoVenda = ?", CodigoVenda50)
            Cliente = New FacturacaoElectronica.DadosDoCliente With {.CodigoCliente = L(0), .NomeCliente = L(1), .NifCliente = L(2), .TelefoneCliente = L(3), .EnderecoCliente = L(4)}
        Next
        Return JsonConvert.SerializeObject(Cliente)
    End Function

    ''' <summary>
    ''' Forma50 is the code or the name that the payment list shows.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_FORMA_DE_PAGAMENTO(St50 As String, Forma50 As String) As String
        Dim Forma As New FormaDados
        For Each L In LER(St50, 2, "SELECT CodigoForma, Conta FROM tb100FormasDePgmto WHERE CodigoForma = ? OR Designacao = ?", Forma50, Forma50)
            Forma = New FormaDados With {.CodigoForma = L(0), .Conta = L(1)}
        Next
        Return JsonConvert.SerializeObject(Forma)
    End Function

    Public Shared Function BUSCAR_UM_UTILIZADOR(St50 As String, Username50 As String, Senha50 As String) As String
        Dim Certo As Boolean = JalviZa.Utilizador.ESTA_SENHA_EH_MESMO_DELE(St50, Username50, Senha50)
        Return Resposta.CRIAR_RESPOSTA_JSON(If(Certo, "Sucesso", "Falha"), Username50)
    End Function

    ''' <summary>
    ''' The rows of a SELECT of Colunas50 columns, with DBNull turned into Nothing. OLE DB binds
    ''' the values by position.
    ''' </summary>
    Private Shared Function LER(St50 As String, Colunas50 As Integer, Sql50 As String, ParamArray Valores50() As Object) As List(Of Object())
        Dim Linhas As New List(Of Object())
        Dim Con As New OleDbConnection
        Dim Dr As OleDbDataReader = COMANDO(Con, St50, Sql50, Valores50).ExecuteReader
        While Dr.Read
            Dim Linha(Colunas50 - 1) As Object
            For i = 0 To Colunas50 - 1
                Linha(i) = If(IsDBNull(Dr(i)), Nothing, Dr(i))
            Next
            Linhas.Add(Linha)
        End While
        Con.Close()
        Return Linhas
    End Function

    Private Shared Function EXECUTAR(St50 As String, Sql50 As String, ParamArray Valores50() As Object) As Integer
        Dim Con As New OleDbConnection
        Dim Linhas As Integer = COMANDO(Con, St50, Sql50, Valores50).ExecuteReader.RecordsAffected
        Con.Close()
        Return Linhas
    End Function

    Private Shared Function COMANDO(Con As OleDbConnection, St50 As String, Sql50 As String, Valores50() As Object) As OleDbCommand
        Con.ConnectionString = St50
        Con.Open()
        Dim Cmd As New OleDbCommand
        Cmd.CommandText = Sql50
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Con
        For Each V In Valores50
            Cmd.Parameters.AddWithValue("?", If(V, ""))
        Next
        Return Cmd
    End Function

End Class
