''' <summary>
''' Represents a stock lot of tb03LoteProdutos and changes its on-hand quantity, Existencia.
''' ADICIONAR_PRODUTO_NUM_LOTE, REDUIR_PRODUTO_NUM_LOTE and aumentar_PRODUTO_NUM_LOTE each run one
''' UPDATE on the lot code. When exactly one row changed, they read the lot back and log the change
''' through LoteHistorico; otherwise they show a failure message. The reduce and increase methods
''' return the cost of the quantity moved, priced from BUSCA_DETALHES_DE_UM_LOTE. Each method opens
''' its own connection from the string given to the constructor.
''' </summary>
Public Class Lote
    Public Property Id_Lote As String
    Public Property Existencia_Inicial As Integer
    Public Property Existencia_Actual As Integer
    Public Property Preco_Compra As Double
    Public Property Data_Expiracao As Date
    Public Property Codigo_Produto As String
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Adds to the lot without returning a cost; the product code for the history comes from the
    ''' caller, not from the lot.
    ''' </summary>
    Public Sub ADICIONAR_PRODUTO_NUM_LOTE(Codigo_Lote50 As String, Quantidade_a_Adicionar50 As Double, Username50 As String, UsuarioMesmo50 As String, Codigo_do_produto50 As String, Historico50 As String, Eh_baixa50 As Boolean)
        Dim OBJ_LoteHistorico As New LoteHistorico(String_de_conexao_local80)

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        ' The amount is written with invariant culture so that the decimal separator is a dot
        ' whatever the machine's regional settings.
        Dim strSQL_modificacoes As String = "Existencia = Existencia + " & Quantidade_a_Adicionar50.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        Dim strSQL_condicoes As String = "CodigoLote = ?"

        Dim strSQL As String = "UPDATE tb03LoteProdutos SET " & strSQL_modificacoes & " WHERE " & strSQL_condicoes & ""

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Nmro_Incrd As Integer = dr.RecordsAffected
        If Nmro_Incrd = 1 Then

            ' The quantity logged is read after the UPDATE, so it already includes the addition.
            ' This connection is still open here, and the read opens a new one.
            Dim OBJ_Lote As New Lote(String_de_conexao_local80)
            Dim Qtd_anterior_adiccao As Integer = OBJ_Lote.BUSCA_QUANTIDADE_EXISTENTE_NUM_LOTE_AGORA(Codigo_Lote50)

            ' Eh_baixa50 and Historico50 pass through unchanged to the history entry.
            OBJ_LoteHistorico.ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(Codigo_Lote50, Qtd_anterior_adiccao, Quantidade_a_Adicionar50, Now.Date, Username50, UsuarioMesmo50, Codigo_do_produto50, Historico50, Eh_baixa50)
        Else
            MessageBox.Show("Falha ao tentar Actualizar!")
        End If

        cn.Close()
    End Sub

    ''' <summary>
    ''' Subtracts from the lot and returns unit cost times the amount taken. For example, with a
    ''' purchase price of 10 plus an additional cost of 2 per unit, reducing 3 returns 12 × 3 = 36.
    ''' A failed update returns 0 after the message.
    ''' </summary>
    Public Function REDUIR_PRODUTO_NUM_LOTE(Codigo_Lote50 As String, Qtd_a_Reduzir50 As Double, Username50 As String, UsuarioMesmo50 As String, Historico50 As String, Eh_baixa50 As Boolean) As Double
        Dim OBJ_LoteHistorico As New LoteHistorico(String_de_conexao_local80)
        Dim OBJ_Lote As New Lote(String_de_conexao_local80)
        Dim Qtd_anterior_reducao As Integer

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL_modificacoes As String = "Existencia = Existencia - " & Qtd_a_Reduzir50.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        Dim strSQL_condicoes As String = "CodigoLote = ?"

        Dim strSQL As String = "UPDATE tb03LoteProdutos SET " & strSQL_modificacoes & " WHERE " & strSQL_condicoes & ""

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Nmro_Incrd As Integer = dr.RecordsAffected
        ' The connection is closed before the read-back, which opens its own.
        cn.Close()
        If Nmro_Incrd = 1 Then
            Dim OBJ_LoteAlvo As New Lote(String_de_conexao_local80)
            OBJ_LoteAlvo = OBJ_Lote.BUSCA_DETALHES_DE_UM_LOTE(Codigo_Lote50)
            ' Existencia_Actual here is the quantity after the subtraction, and it is the value
            ' the history receives.
            Qtd_anterior_reducao = OBJ_LoteAlvo.Existencia_Actual
            Dim PrecoCMVAdicionado As Double = OBJ_LoteAlvo.Preco_Compra * Qtd_a_Reduzir50

            OBJ_LoteHistorico.ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(Codigo_Lote50, Qtd_anterior_reducao, Qtd_a_Reduzir50, Now.Date, Username50, UsuarioMesmo50, OBJ_LoteAlvo.Codigo_Produto, Historico50, Eh_baixa50)

            Return PrecoCMVAdicionado
        Else
            MessageBox.Show("Falha ao tentar Actualizar!")
            Return 0
        End If


    End Function


    ''' <summary>
    ''' Adds Quantidade_a_Reduzir50 back to the lot. The history receives the negated amount, so the
    ''' same history method used for reductions logs an increase. Returns the cost of the amount
    ''' returned, priced as in REDUIR_PRODUTO_NUM_LOTE.
    ''' </summary>
    Public Function aumentar_PRODUTO_NUM_LOTE(Codigo_Lote50 As String, Quantidade_a_Reduzir50 As Double, Username50 As String, UsuarioMesmo50 As String, Historico50 As String, Eh_baixa50 As Boolean) As Double
        Dim OBJ_LoteHistorico As New LoteHistorico(String_de_conexao_local80)
        Dim OBJ_Lote As New Lote(String_de_conexao_local80)
        Dim Qtd_anterior_reducao As Integer

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL_modificacoes As String = "Existencia = Existencia + " & Quantidade_a_Reduzir50.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        Dim strSQL_condicoes As String = "CodigoLote = ?"

        Dim strSQL As String = "UPDATE tb03LoteProdutos SET " & strSQL_modificacoes & " WHERE " & strSQL_condicoes & ""

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Nmro_Incrd As Integer = dr.RecordsAffected
        cn.Close()
        If Nmro_Incrd = 1 Then
            Dim OBJ_LoteAlvo As New Lote(String_de_conexao_local80)
            OBJ_LoteAlvo = OBJ_Lote.BUSCA_DETALHES_DE_UM_LOTE(Codigo_Lote50)
            Qtd_anterior_reducao = OBJ_LoteAlvo.Existencia_Actual

            OBJ_LoteHistorico.ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(Codigo_Lote50, Qtd_anterior_reducao, -Quantidade_a_Reduzir50, Now.Date, Username50, UsuarioMesmo50, OBJ_LoteAlvo.Codigo_Produto, Historico50, Eh_baixa50)

            Return OBJ_LoteAlvo.Preco_Compra * Quantidade_a_Reduzir50
        Else
            MessageBox.Show("Falha ao tentar Actualizar!")
            Return 0
        End If


    End Function

    ''' <summary>
    ''' Loads one lot by code. Preco_Compra is the sum of the unit purchase price and the unit
    ''' additional cost, and Id_Lote is not filled. The lot must exist: with no row, the first
    ''' GetString throws.
    ''' </summary>
    Public Function BUSCA_DETALHES_DE_UM_LOTE(Codigo_do_Lote50 As String) As Lote
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader

        Dim strSQL_campos As String = "CodigoProduto, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial, Existencia"
        Dim strSQL As String = "SELECT " & strSQL_campos & " FROM tb03LoteProdutos where CodigoLote = ?"

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Qtd_actual As Integer = 0

        dr.Read()
        Dim OBJ_LetNew As New Lote(String_de_conexao_local80)
        ' Column order follows strSQL_campos: product, combined unit cost, expiry, initial
        ' quantity, current quantity.
        OBJ_LetNew.Codigo_Produto = dr.GetString(0)
        OBJ_LetNew.Preco_Compra = dr.GetDouble(1)
        OBJ_LetNew.Data_Expiracao = dr.GetDateTime(2)
        OBJ_LetNew.Existencia_Inicial = dr.GetInt32(3)
        OBJ_LetNew.Existencia_Actual = dr.GetInt32(4)

        cn.Close()

        Return OBJ_LetNew
    End Function

    ''' <summary>
    ''' Returns the lot's initial quantity; like the method below, it expects the lot to exist.
    ''' </summary>
    Public Function BUSCA_QUANTIDADE_INICIAL_DO_LOTE(Codigo_do_Lote50 As String) As Integer
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL As String = "SELECT QuantidadeInicial FROM tb03LoteProdutos where CodigoLote = ?"

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Qtd_actual As Integer = 0

        dr.Read()
        Qtd_actual += dr.GetInt32(0)
        cn.Close()

        Return Qtd_actual
    End Function

    ''' <summary>
    ''' Current on-hand quantity of the lot.
    ''' </summary>
    Function BUSCA_QUANTIDADE_EXISTENTE_NUM_LOTE_AGORA(Codigo_do_Lote50 As String) As Integer
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Dim dr As OleDb.OleDbDataReader


        Dim strSQL As String = "SELECT Existencia FROM tb03LoteProdutos where CodigoLote = ?"

        cmd.CommandText = strSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))
        dr = cmd.ExecuteReader()

        Dim Qtd_actual As Integer = 0

        dr.Read()
        Qtd_actual += dr.GetInt32(0)
        cn.Close()

        Return Qtd_actual
    End Function

    ''' <summary>
    ''' Rebuilds the stock a lot had on a date as its initial quantity minus the quantity LoteSainte
    ''' reports as having left it for Data_Alvo50. For example, an initial 100 with 30 out gives 70.
    ''' </summary>
    Public Function BUSCAR_QUANTIDADE_QUE_EXISTIA_NO_LOTE_NESTE_DIA(Codigo_Lote50 As String, Data_Alvo50 As Date) As Integer
        Dim OBJ_LoteSaiente As New LoteSainte(String_de_conexao_local80)
        Dim OBJ_Lote As New Lote(String_de_conexao_local80)

        Dim Qtd_que_saiu As Integer = OBJ_LoteSaiente.BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_DESDE_QUE_ENTROU_NO_ARMAZEM(Data_Alvo50, Codigo_Lote50)
        Dim Qtd_dela_inicial As Integer = OBJ_Lote.BUSCA_QUANTIDADE_INICIAL_DO_LOTE(Codigo_Lote50)

        Return Qtd_dela_inicial - Qtd_que_saiu
    End Function
End Class
