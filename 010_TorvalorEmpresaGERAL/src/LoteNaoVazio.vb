' Builds lists of a product's lots that still hold stock, read from tb03LoteProdutos. The dated
' variant recomputes what was left on a given day as QuantidadeInicial minus the deductions that
' LoteSainte sums from tb03LoteHistorico up to that day. The current variant relies on the stored
' Existencia column and orders lots by the product's costing method. Each method opens its own
' connection from the constructor's string, and the dated variant opens one more per lot inside
' its read loop.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Public Class LoteNaoVazio
    Public Property Id_Lote As String
    Public Property Existencia_Inicial As Integer
    Public Property Existencia As Integer
    Public Property Preco_Compra As Double
    Public Property Total As Double
    Public Property Data_Expiracao As Date
    Public Property Data_Compra As Date
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    ''' <summary>
    ''' Lots are chosen by DataRegistoDiario on or before Data_de_Hoje50, and a lot is kept only if
    ''' its remaining quantity is above zero, so used-up lots and lots with more recorded out than
    ''' put in are left out; rows come in no set order.
    ''' </summary>
    Public Function LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_ATE_ESTA_DATA1(Data_de_Hoje50 As Date, Codigo_Produto50 As String) As List(Of LoteNaoVazio)
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '___________________________________________________________________________________________
        Dim leitor As OleDbDataReader

        Dim C, W, SQL, Segunda_condicao As String
        ' Ordinal 1 is computed in SQL as the unit purchase price plus the extra unit cost.
        C = "CodigoLote, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial"
        Segunda_condicao = ""
        ' Both sides pass through Access CDATE, so the date sent as text by CStr is compared as a
        ' date.
        W = "CodigoProduto = ? AND CDATE(DataRegistoDiario) <= CDATE(?)"
        SQL = "SELECT " & C & Segunda_condicao & " FROM tb03LoteProdutos WHERE " & W & ""
        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        comando.Parameters.AddWithValue("?", CStr(Data_de_Hoje50))
        leitor = comando.ExecuteReader()
        Dim Lista_de_Lotes_nao_vazios As New List(Of LoteNaoVazio)
        Dim Contador As Integer = 0

        Do While leitor.Read
            Dim Id_do_loteProduto As String = leitor.GetString(0)
            Dim Qtd_Inicial_do_loteProd As Integer = leitor.GetInt32(3)

            Dim Sainte As New LoteSainte(String_de_conexao_local80)
            Dim Quantidade_total_que_saiu_desde_que_entrou_no_armazem As Integer = Sainte.BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_DESDE_QUE_ENTROU_NO_ARMAZEM(Data_de_Hoje50, Id_do_loteProduto)
            ' The remainder is taken from deductions up to the same Data_de_Hoje50, not from the
            ' stored Existencia column.
            Dim Quantidade_que_sobrou As Integer = Qtd_Inicial_do_loteProd - Quantidade_total_que_saiu_desde_que_entrou_no_armazem

            If Quantidade_que_sobrou > 0 Then
                Dim Lote_Original_nao_vazio As New LoteNaoVazio(String_de_conexao_local80)
                Lote_Original_nao_vazio.Id_Lote = Id_do_loteProduto
                Lote_Original_nao_vazio.Existencia_Inicial = Qtd_Inicial_do_loteProd
                Lote_Original_nao_vazio.Data_Expiracao = leitor.GetDateTime(2)
                ' In Access the sum of unit price and extra cost is Null when either is Null, and
                ' GetDouble then throws.
                Lote_Original_nao_vazio.Preco_Compra = leitor.GetDouble(1)
                Lote_Original_nao_vazio.Existencia = Quantidade_que_sobrou
                ' Example: QuantidadeInicial 50 with 20 deducted leaves Existencia 30, and a unit
                ' cost of 2.5 gives Total 2.5 × 30 = 75.
                Lote_Original_nao_vazio.Total = Lote_Original_nao_vazio.Preco_Compra * Lote_Original_nao_vazio.Existencia
                Lista_de_Lotes_nao_vazios.Add(Lote_Original_nao_vazio)
            End If
        Loop
        conexao.Close()
        Return Lista_de_Lotes_nao_vazios
    End Function


    ''' <summary>
    ''' Returns lots whose stored Existencia is above zero. The sort follows the costing method
    ''' returned for St50 and the product: "FIFO" in any letter case puts the oldest
    ''' DataRegistoDiario first, "LIFO" the newest, and any other value sorts by Existencia from
    ''' smallest. Numeracao breaks ties between lots of the same day in the method's direction.
    ''' </summary>
    Public Function LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA(St50 As String, Codigo_Produto50 As String) As List(Of LoteNaoVazio)


        Dim Produto As New ProdutoLixoLixoLixo
        Dim Criterio_de_custeio As String = ProdutoLixoLixoLixo.BUSCAR_METODO_DE_CUSTEIO(St50, Codigo_Produto50)
        ' Each choice starts with a space because it is appended directly after " ORDER By".
        Dim Limitacao As String = " Existencia Asc"
        If UCase(Criterio_de_custeio) = "FIFO" Then
            Limitacao = " DataRegistoDiario ASC, Numeracao Asc"
        ElseIf UCase(Criterio_de_custeio) = "LIFO" Then
            Limitacao = " DataRegistoDiario DESC, Numeracao desc"
        End If

        '**************************************************

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '___________________________________________________________________________________________
        Dim leitor As OleDbDataReader

        Dim C, W, SQL, Segunda_condicao As String
        C = "CodigoLote, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial, Existencia, DataRegistoDiario"
        Segunda_condicao = ""
        W = "CodigoProduto = ? AND Existencia > 0"
        SQL = "SELECT " & C & Segunda_condicao & " FROM tb03LoteProdutos WHERE " & W & " ORDER By" & Limitacao & ""


        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        leitor = comando.ExecuteReader()

        '**************************************************
        Dim Lista_de_Sainte_de_Lotes_nao_vazios As New List(Of LoteNaoVazio)
        Dim Contador As Integer = 0

        Do While leitor.Read
            Dim Lote_NaoVazio As New LoteNaoVazio(String_de_conexao_local80)

            Lote_NaoVazio.Id_Lote = leitor.GetString(0)
            Lote_NaoVazio.Preco_Compra = leitor.GetDouble(1)
            Lote_NaoVazio.Data_Expiracao = leitor.GetDateTime(2)
            Lote_NaoVazio.Existencia_Inicial = leitor.GetInt32(3)
            Lote_NaoVazio.Existencia = leitor.GetInt32(4)
            ' Data_Compra comes from DataRegistoDiario; this method leaves Total at 0, while the
            ' dated variant sets Total but not Data_Compra.
            Lote_NaoVazio.Data_Compra = leitor.GetDateTime(5)
            Lista_de_Sainte_de_Lotes_nao_vazios.Add(Lote_NaoVazio)
            Contador += 1
        Loop
        conexao.Close()

        Return Lista_de_Sainte_de_Lotes_nao_vazios
        '**************************************************

    End Function

End Class
