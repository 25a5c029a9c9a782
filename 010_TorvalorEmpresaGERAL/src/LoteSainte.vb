' Works out how much left each lot on a given day from the Descontado amounts in
' tb03LoteHistorico. The two BUSCAR methods sum Descontado in code for one lot, either on exactly
' one date or on every date up to it. LISTAR_LOTES_FORNECEDORES_DESTE_DIA applies the one-day sum
' to each lot with history that day, and adds the lot's stock for that day from Lote and its
' purchase price from LoteEstoque. Every method opens its own connection and closes it in a
' Finally block, which runs whether the query and any nested calls succeed or throw.
Imports System.Data.OleDb
Public Class LoteSainte
    Public Property Id_Lote As String
    Public Property ExistenciaAs6Horas As Integer
    Public Property ExistenciaAs18Horas As Integer
    Public Property Quantidade_que_Saiu As Integer
    Public Property Preco_de_Compra As Double
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Returns one entry per distinct lot with history rows for the product on Data_Alvo50; lots
    ''' whose day total of Descontado is zero or less are dropped. Parameters are added date first
    ''' and then product, matching the placeholder order in W.
    ''' </summary>
    Public Function LISTAR_LOTES_FORNECEDORES_DESTE_DIA(Data_Alvo50 As Date, Codigo_Produto50 As String) As List(Of LoteSainte)
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '____________________________________________________________________________
        Dim leitor As OleDbDataReader

        Dim C, W, SQL, Segunda_condicao As String
        C = "CodigoLote"
        Segunda_condicao = ""
        W = "CDATE(DataDesconto) = CDATE(?) and CodigoProduto = ?"
        SQL = "SELECT distinct " & C & Segunda_condicao & " FROM tb03LoteHistorico WHERE " & W & ""

        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", CStr(Data_Alvo50))
        comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        Try
        leitor = comando.ExecuteReader()
        '__________________________________

        '___________________________________________________ Buscando os diferentes Tipos de Lotes que houve aquela saida no dado dia
        '__________________________________________________________
        Dim Lista_de_Fornecedores As New List(Of LoteSainte)
        Dim Lote As New Lote(String_de_conexao_local80)
        Do While leitor.Read
            Dim Id_Fornecedore As String = leitor.GetString(0)
            Dim ConteudoDeSaidas As New LoteSainte(String_de_conexao_local80)
            ' Each lot costs three more queries (the day's outflow, the day's stock and the
            ' purchase price), each on its own connection while this reader stays open.
            Dim Quantidade_que_saiu As Integer = ConteudoDeSaidas.BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_HOJE(Data_Alvo50, Id_Fornecedore)
            Dim Existencia_as_18_horas As Integer = Lote.BUSCAR_QUANTIDADE_QUE_EXISTIA_NO_LOTE_NESTE_DIA(Id_Fornecedore, Data_Alvo50)
            Dim Estoque As New LoteEstoque(String_de_conexao_local80)

            Dim Fornecedor As New LoteSainte(String_de_conexao_local80)
            Fornecedor.Id_Lote = Id_Fornecedore
            Fornecedor.ExistenciaAs18Horas = Existencia_as_18_horas
            Fornecedor.Quantidade_que_Saiu = Quantidade_que_saiu
            ' Example: 40 left per Lote and 15 out that day gives ExistenciaAs6Horas = 40 + 15 =
            ' 55.
            Fornecedor.ExistenciaAs6Horas = Fornecedor.ExistenciaAs18Horas + Fornecedor.Quantidade_que_Saiu
            Fornecedor.Preco_de_Compra = Estoque.BUSCAR_PRECO_DE_COMPRA_DO_PRODUTO_DE_UM_LOTE(Id_Fornecedore)
            If Fornecedor.Quantidade_que_Saiu > 0 Then
                Lista_de_Fornecedores.Add(Fornecedor)
            End If


        Loop

        '********************
        Return Lista_de_Fornecedores
        '********************
        Finally
            conexao.Close()
        End Try


    End Function

    ''' <summary>
    ''' Sums Descontado over the lot's rows dated exactly on Data_Entrada_Diario50, comparing
    ''' through CDATE, and returns 0 when none match; GetInt32 throws on a Null Descontado, and the
    ''' Finally still closes the connection.
    ''' </summary>
    Public Function BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_HOJE(Data_Entrada_Diario50 As Date, Codigo_do_Lote50 As String) As Integer
        '_________________________________________________________________________________________________________________________________________
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '***********************************************************************
        Dim leitor As OleDbDataReader

        Dim C, W, SQL, Segunda_condicao As String
        C = ""
        Segunda_condicao = "Descontado"
        W = "CodigoLote = ? and CDATE(DataDesconto) = CDATE(?)"
        ' C is empty, so the select list is just Descontado.
        SQL = "SELECT " & C & Segunda_condicao & " FROM tb03LoteHistorico WHERE " & W & ""

        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))
        comando.Parameters.AddWithValue("?", CStr(Data_Entrada_Diario50))
        Try
        leitor = comando.ExecuteReader()

        Dim Desc As Integer = 0
        Do While leitor.Read
            Desc += leitor.GetInt32(0)
        Loop
        '***********************************************************************
        Return Desc
        Finally
            conexao.Close()
        End Try
    End Function


    ''' <summary>
    ''' Gives the cumulative amount taken from the lot up to and including Data_Alvo50, which
    ''' LoteNaoVazio subtracts from QuantidadeInicial. Example: rows of 5 on the 1st and 7 on the
    ''' 3rd give 12 for a target of the 3rd and 5 for the 2nd.
    ''' </summary>
    Public Function BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_DESDE_QUE_ENTROU_NO_ARMAZEM(Data_Alvo50 As Date, Codigo_do_Lote50 As String) As Integer
        '_________________________________________________________________________________________________________________________________________
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '***********************************************************************
        Dim leitor As OleDbDataReader

        Dim C, W, SQL, Segunda_condicao As String
        C = ""
        Segunda_condicao = "Descontado"
        W = "CodigoLote = ? and CDATE(DataDesconto) <= CDATE(?)"
        SQL = "SELECT " & C & Segunda_condicao & " FROM tb03LoteHistorico WHERE " & W & ""

        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))
        comando.Parameters.AddWithValue("?", CStr(Data_Alvo50))
        Try
        leitor = comando.ExecuteReader()

        Dim Desc As Integer = 0
        Do While leitor.Read
            Desc += leitor.GetInt32(0)
        Loop
        '***********************************************************************
        Return Desc
        Finally
            conexao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists each lot code with history on the date across all products; DISTINCT reduces a lot
    ''' with several rows that day to one entry, and the list is empty when nothing matches.
    ''' </summary>
    Public Function LISTAR_DIFERENTES_CODIGOS_DE_LOTES_ONDE_SAIU_PRODUTOS_HOJE(Data_Entrada_Diario50 As Date) As List(Of String)
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '____________________________________________________________________________
        Dim leitor As OleDbDataReader

        Dim C, W, SQL, Segunda_condicao As String
        C = "CodigoLote"
        Segunda_condicao = ""
        W = "CDATE(DataDesconto) = CDATE(?)"
        SQL = "SELECT distinct " & C & Segunda_condicao & " FROM tb03LoteHistorico WHERE " & W & ""

        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", CStr(Data_Entrada_Diario50))
        Try
        leitor = comando.ExecuteReader()
        '__________________________________
        Dim Lista_de_Codigos_dos_lotes As New List(Of String)
        Do While leitor.Read
            Dim CodigoDologoteInicial As String = leitor.GetString(0)
            Lista_de_Codigos_dos_lotes.Add(CodigoDologoteInicial)
        Loop
        '__________________________________
        Return Lista_de_Codigos_dos_lotes
        Finally
            conexao.Close()
        End Try

    End Function

End Class
