Imports System.Data.OleDb
Imports System.IO
Imports Newtonsoft.Json

Namespace Global.Torvalor.ACCESS
    ''' <summary>
    ''' Moves the products and services of one company to another: the export writes the active rows
    ''' of tb03Produtos to a JSON file, which FrmProdutoIMPORTAR reads into the other company's
    ''' database. Stock is not carried: it comes in by batches.
    ''' </summary>
    Public Class ProdutoTransferencia

        ''' <summary>
        ''' The columns of an item that travel; codes, stock and numbering are the target's own.
        ''' </summary>
        Private Shared ReadOnly Colunas() As String = {"Designacao", "EhServico", "CodigoMicroCategoriaProduto", "NomeDaCategoria", "CodigoUnidadeProduto", "NomeDaUnidade",
            "ApelidoDaUnidade", "PrecoDeVenda", "PrecoFixoDeCompra", "TaxaDeLucro", "MetodoCusteio", "CodigoDoImposto", "CodigoDoImpostoAGT", "NomeDoImposto",
            "TaxaDoImposto", "ValeIVA", "CodigoCategoriaImpostoAGT", "CodigoMotivo", "DesignacaoDoMotivo", "CodigoTipoRetencao", "CodigoTipoRetencaoAGT",
            "DescricaoRetencaoAGT", "NomeRetencaoNaFonte", "PossuiRetencaoNaFonte", "TaxaRetencaoNaFonte", "TempoDeGarantia", "EssaCategoriaExpira",
            "StockMinimo", "StockMaximo", "LimitePreventivo", "CodigoModulo", "Comentario", "Excluido"}

        ''' <summary>
        ''' Writes Transferencia/Produtos.json in the company's data folder; returns its path.
        ''' </summary>
        Public Shared Function LISTAR_TODOS_SERVICOS_E_GERAR_JSON(St50 As String) As String
            Dim Conexao As New OleDbConnection(St50)
            Dim Comando As New OleDbCommand("SELECT " & String.Join(", ", Colunas) & " FROM tb03Produtos WHERE Excluido = False ORDER BY Numeracao", Conexao)
            Conexao.Open()
            Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
            Dim Linhas As New List(Of Dictionary(Of String, Object))
            While Leitor.Read()
                Dim Linha As New Dictionary(Of String, Object)
                For i As Integer = 0 To Colunas.Length - 1
                    Linha(Colunas(i)) = If(IsDBNull(Leitor(i)), Nothing, Leitor(i))
                Next
                Linhas.Add(Linha)
            End While
            Conexao.Close()
            Dim Pasta As String = Path.Combine(Global.JalviZa.Navegacao.PastaDeDados80, "Transferencia")
            Directory.CreateDirectory(Pasta)
            Dim Caminho As String = Path.Combine(Pasta, "Produtos.json")
            File.WriteAllText(Caminho, JsonConvert.SerializeObject(Linhas, Formatting.Indented))
            Return Caminho
        End Function

        Public Shared Function LER_FICHEIRO(Caminho50 As String) As List(Of Dictionary(Of String, Object))
            Return JsonConvert.DeserializeObject(Of List(Of Dictionary(Of String, Object)))(File.ReadAllText(Caminho50))
        End Function

        ''' <summary>
        ''' Adds the items whose name the database lacks, with new codes and no stock; returns how
        ''' many were added. Only the columns of the export are written.
        ''' </summary>
        Public Shared Function IMPORTAR(St50 As String, Itens50 As List(Of Dictionary(Of String, Object))) As Integer
            Dim Conexao As New OleDbConnection(St50)

            Dim Importados As Integer = 0
            For Each Item In Itens50
                Dim Nome As String = CStr(Item("Designacao"))
                Conexao.Open()
                Dim Procura As New OleDbCommand("SELECT COUNT(*) FROM tb03Produtos WHERE Designacao = ? AND Excluido = False", Conexao)
                Procura.Parameters.AddWithValue("?", Nome)
                Dim Existe As Boolean = CInt(Procura.ExecuteScalar()) > 0
                Conexao.Close()
                If Existe Then Continue For

                Dim Numeracao As Integer = Torvalor.JalviZa.Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb03Produtos", "Numeracao")
                Item("Numeracao") = Numeracao
                Item("CodigoProduto") = "AAM" & Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 7)
                Item("EstoqueActual") = 0
                Item("EstoqueVirtual") = 0
                ' Column names come from this class, never from the file.
                Dim Campos As List(Of String) = Colunas.Where(Function(Campo) Item.ContainsKey(Campo)).Concat({"Numeracao", "CodigoProduto", "EstoqueActual", "EstoqueVirtual"}).ToList()
                Dim Insercao As New OleDbCommand("INSERT INTO tb03Produtos (" & String.Join(", ", Campos) & ") VALUES (" &
                                                 String.Join(", ", Campos.Select(Function(Campo) "?")) & ")", Conexao)
                For Each Campo In Campos
                    Insercao.Parameters.AddWithValue("?", If(Item(Campo), DBNull.Value))
                Next
                Conexao.Open()
                Insercao.ExecuteReader()
                Conexao.Close()
                Importados += 1
            Next
            Return Importados
        End Function
    End Class
End Namespace

''' <summary>
''' The export of the entities console: Torvalor.ACCESS.ProdutoTransferencia.
''' </summary>
Public Class ProdutoTransferencia27
    Inherits Torvalor.ACCESS.ProdutoTransferencia
End Class
