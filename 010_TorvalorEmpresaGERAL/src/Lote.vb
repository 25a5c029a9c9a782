' Tracks stock per lot in tb03LoteProdutos through OleDb, opening a new connection from the stored
' connection string on every call. The three adjust methods run a parameterized UPDATE on
' Existencia. When exactly one row changes, they read the lot again through a separate Lote
' instance and pass the new stock to LoteHistorico to log the movement; any other row count shows
' a message box. The read methods return one lot's details or a single quantity. The per-date
' figure takes the lot's initial quantity and subtracts what LoteSainte reports for the target
' date.
Imports System.Data
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Imports Bunifu

''' <summary>
''' Serves both as a record of lot fields and as the gateway that fills them, so instances exist
''' only to carry the connection string into queries.
''' </summary>
Public Class Lote
    Public Property Id_Lote As String
    Public Property Existencia_Inicial As Integer
    Public Property Existencia_Actual As Integer
    Public Property Preco_Compra As Double
    Public Property Data_Expiracao As Date
    Public Property Codigo_Produto As String

    ''' <summary>
    ''' Set only by the constructor, and every query method opens its own OleDbConnection with it,
    ''' so an instance must be built through New(connectionString) before any call.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Sub New(String_de_conexao_local50 As String)
        ' esta aqui com o objectivo de conectar a base de dados
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Adds the quantity to the lot's Existencia, then reads the new stock with a second query and
    ''' logs the movement. The quantity is logged negated, so adding 5 logs -5. The product code
    ''' comes from the caller here, while the other two adjust methods take it from the lot record.
    ''' </summary>
    Public Sub ADICIONAR_PRODUTO_NUM_LOTE(Codigo_Lote50 As String, Quantidade_a_Adicionar50 As Double, Username50 As String, UsuarioMesmo50 As String, Codigo_do_produto50 As String, Historico50 As String, Eh_baixa50 As Boolean)
        Dim REGISTOS2 As New LoteHistorico(String_de_conexao_local80)

        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        ' OleDb binds "?" placeholders by position, so the parameters must be added in SQL order:
        ' quantity first, then lot code.
        Dim STR_SQL1 = "Existencia = Existencia + ?"
        Dim STR_SQL2 = "CodigoLote = ?"
        Dim SQL As String = "UPDATE tb03LoteProdutos SET " & STR_SQL1 & " WHERE " & STR_SQL2 & ""

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", Quantidade_a_Adicionar50)
        ' A Nothing lot code is sent as "", which normally matches no lot, so RecordsAffected is 0
        ' and the failure message is shown.
        COMANDO.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        ' For an UPDATE, the reader returns no rows; only RecordsAffected, the count of updated
        ' rows, is used.
        LEITOR = COMANDO.ExecuteReader()

        Dim linhas As Integer
        linhas = LEITOR.RecordsAffected
        ' Only exactly one updated row counts as success. Zero rows, from an unknown code, or
        ' several rows, from duplicate codes, both go to the message, although in the duplicate
        ' case every matching row has already been changed.
        If (linhas = 1) Then
            Dim L As New Lote(String_de_conexao_local80)
            Dim existencia_neste_lote = L.BUSCA_QUANTIDADE_EXISTENTE_NUM_LOTE_AGORA(Codigo_Lote50)
            REGISTOS2.ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(Codigo_Lote50, existencia_neste_lote, (-Quantidade_a_Adicionar50), Now.Date, Username50, UsuarioMesmo50, Codigo_do_produto50, Historico50, Eh_baixa50)
        Else
            MessageBox.Show("Falha ao tentar Actualizar!")
        End If
        CONEXAO.Close()
    End Sub

    ''' <summary>
    ''' Subtracts the quantity from the lot's Existencia and returns its cost: the lot's unit cost
    ''' times the quantity. For example, 4 units at 2.5 returns 10.0. If the update does not hit
    ''' exactly one row, it shows a message and returns 0.
    ''' </summary>
    Public Function REDUIR_PRODUTO_NUM_LOTE(Codigo_Lote50 As String, Qtd_a_Reduzir50 As Double, Username50 As String, UsuarioMesmo50 As String, Historico50 As String, Eh_baixa50 As Boolean) As Double
        Dim REGISTOS2 As New LoteHistorico(String_de_conexao_local80)
        Dim REG As New Lote(String_de_conexao_local80)

        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        Dim STR_SQL1 = "Existencia = Existencia - ?"
        Dim STR_SQL2 = "CodigoLote = ?"
        Dim SQL As String = "UPDATE tb03LoteProdutos SET " & STR_SQL1 & " WHERE " & STR_SQL2 & ""

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", Qtd_a_Reduzir50)
        COMANDO.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        LEITOR = COMANDO.ExecuteReader()
        Dim linhas As Integer
        linhas = LEITOR.RecordsAffected
        ' The connection is closed before the follow-up reads, which open their own connections.
        CONEXAO.Close()

        If (linhas = 1) Then
            Dim S As New Lote(String_de_conexao_local80)
            S = REG.BUSCA_DETALHES_DE_UM_LOTE(Codigo_Lote50)

            Dim existencia_neste_lote = S.Existencia_Actual
            ' Preco_Compra here is PrecoCompraUnitario + CustoAdicionalUnitario, as computed by
            ' BUSCA_DETALHES_DE_UM_LOTE.
            Dim CMV_NO_LOTE = (S.Preco_Compra * Qtd_a_Reduzir50)
            ' A reduction logs the quantity as positive, while both increase methods log it
            ' negated.
            REGISTOS2.ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(Codigo_Lote50, existencia_neste_lote, Qtd_a_Reduzir50, Now.Date, Username50, UsuarioMesmo50, S.Codigo_Produto, Historico50, Eh_baixa50)
            Return CMV_NO_LOTE
        Else
            MessageBox.Show("Falha ao tentar Actualizar!")
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Adds the quantity to Existencia like ADICIONAR_PRODUTO_NUM_LOTE, but takes the product code
    ''' for the history from the lot record. A failed update shows a message and returns 0.
    ''' </summary>
    Public Function aumentar_PRODUTO_NUM_LOTE(Codigo_Lote50 As String, Quantidade_a_Reduzir50 As Double, Username50 As String, UsuarioMesmo50 As String, Historico50 As String, Eh_baixa50 As Boolean) As Double
        Dim REGISTOS2 As New LoteHistorico(String_de_conexao_local80)
        Dim REG As New Lote(String_de_conexao_local80)

        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        Dim STR_SQL1 = "Existencia = Existencia + ?"
        Dim STR_SQL2 = "CodigoLote = ?"
        Dim SQL As String = "UPDATE tb03LoteProdutos SET " & STR_SQL1 & " WHERE " & STR_SQL2 & ""

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", Quantidade_a_Reduzir50)
        COMANDO.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        LEITOR = COMANDO.ExecuteReader()

        Dim linhas As Integer
        linhas = LEITOR.RecordsAffected
        CONEXAO.Close()

        If (linhas = 1) Then
            Dim S As New Lote(String_de_conexao_local80)
            S = REG.BUSCA_DETALHES_DE_UM_LOTE(Codigo_Lote50)

            Dim existencia_neste_lote = S.Existencia_Actual
            ' Logs the negated quantity, matching ADICIONAR_PRODUTO_NUM_LOTE.
            REGISTOS2.ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(Codigo_Lote50, existencia_neste_lote, (-Quantidade_a_Reduzir50), Now.Date, Username50, UsuarioMesmo50, S.Codigo_Produto, Historico50, Eh_baixa50)
        Else
            MessageBox.Show("Falha ao tentar Actualizar!")
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Loads one lot's product code, unit cost, expiry, initial quantity and current stock. Columns
    ''' are read by position, so the SELECT order must match the Get calls. The lot must exist and
    ''' these fields must be non-null, otherwise the Get calls throw.
    ''' </summary>
    Public Function BUSCA_DETALHES_DE_UM_LOTE(Codigo_do_Lote50 As String) As Lote
        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        ' The second column is a computed sum and is read as Double into Preco_Compra.
        Dim STR_SQL1 = "CodigoProduto, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial, Existencia"
        Dim SQL = "SELECT " & STR_SQL1 & " FROM tb03LoteProdutos where CodigoLote = ?"

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))

        LEITOR = COMANDO.ExecuteReader()

        Dim CONT = 0
        LEITOR.Read()
        Dim REGISTO As New Lote(String_de_conexao_local80)
        REGISTO.Codigo_Produto = LEITOR.GetString(0)
        REGISTO.Preco_Compra = LEITOR.GetDouble(1)
        REGISTO.Data_Expiracao = LEITOR.GetDateTime(2)
        REGISTO.Existencia_Inicial = LEITOR.GetInt32(3)
        REGISTO.Existencia_Actual = LEITOR.GetInt32(4)
        CONEXAO.Close()
        Return REGISTO
    End Function
    ''' <summary>
    ''' Returns QuantidadeInicial for the lot. The accumulator starts at 0 and receives the single
    ''' value read; a missing lot makes GetInt32 throw.
    ''' </summary>
    Public Function BUSCA_QUANTIDADE_INICIAL_DO_LOTE(Codigo_do_Lote50 As String) As Integer
        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        Dim SQL = "SELECT QuantidadeInicial FROM tb03LoteProdutos where CodigoLote = ?"

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))

        LEITOR = COMANDO.ExecuteReader()

        Dim CMV_DO_LOTE = 0
        LEITOR.Read()
        CMV_DO_LOTE += LEITOR.GetInt32(0)
        CONEXAO.Close()
        Return CMV_DO_LOTE
    End Function

    ''' <summary>
    ''' Returns the current Existencia for the lot, read the same way as the initial quantity.
    ''' </summary>
    Public Function BUSCA_QUANTIDADE_EXISTENTE_NUM_LOTE_AGORA(Codigo_do_Lote50 As String) As Integer
        Dim CONEXAO As New OleDbConnection
        Dim COMANDO As New OleDbCommand
        Dim LEITOR As OleDbDataReader

        Dim SQL = "SELECT Existencia FROM tb03LoteProdutos where CodigoLote = ?"

        CONEXAO.ConnectionString = String_de_conexao_local80
        CONEXAO.Open()

        COMANDO.CommandText = SQL
        COMANDO.CommandType = CommandType.Text
        COMANDO.Connection = CONEXAO
        COMANDO.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))

        LEITOR = COMANDO.ExecuteReader()

        Dim QUANTIDADE_DO_LOTE = 0
        LEITOR.Read()
        QUANTIDADE_DO_LOTE += LEITOR.GetInt32(0)
        CONEXAO.Close()
        Return QUANTIDADE_DO_LOTE
    End Function

    ''' <summary>
    ''' Derives the stock on a given day as initial quantity minus the quantity LoteSainte reports
    ''' for that date. For example, 100 initial with 30 out returns 70.
    ''' </summary>
    Public Function BUSCAR_QUANTIDADE_QUE_EXISTIA_NO_LOTE_NESTE_DIA(Codigo_Lote50 As String, Data_Alvo50 As Date) As Integer
        Dim Reg_Lote As New LoteSainte(String_de_conexao_local80)
        Dim Reg_Lote_Dados As New Lote(String_de_conexao_local80)

        Dim Qtd_que_saiu_deste_lote = Reg_Lote.BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_DESDE_QUE_ENTROU_NO_ARMAZEM(Data_Alvo50, Codigo_Lote50)
        Dim Qtd_inicial_do_lote = Reg_Lote_Dados.BUSCA_QUANTIDADE_INICIAL_DO_LOTE(Codigo_Lote50)

        Dim Qtd_existente_depois_de_volta = Qtd_inicial_do_lote - Qtd_que_saiu_deste_lote
        Return Qtd_existente_depois_de_volta
    End Function
End Class
