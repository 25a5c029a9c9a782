' Lists the lots of one product that still hold stock, as LoteNaoVazio objects carrying the
' identifier, quantities and unit cost. LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_ATE_ESTA_DATA1
' rebuilds what remained on a given date: the initial quantity in tb03LoteProdutos minus the
' Descontado sum that LoteSainte reads from tb03LoteHistorico.
' LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA instead relies on the stored Existencia and orders
' lots by the product's costing method. Both open their own connection from the constructor's
' string and pass that string to every object they create.
Imports Torvalor.EmpresaGERAL
Imports System.Data.OleDb

Public Class LoteNaoVazio
    Private String_de_conexao_local As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local = String_de_conexao_local50
    End Sub
    Public Property Id_Lote As String
    Public Property Existencia_Inicial As Integer
    Public Property Existencia As Integer
    Public Property Preco_Compra As Double
    Public Property Total As Double
    Public Property Data_Expiracao As Date
    Public Property Data_Compra As Date
    ''### CRIADO EM 09/06/2018 ###'
    ''##### LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_ATE_ESTA_DATA ######'
    Public Function LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_ATE_ESTA_DATA1(ByVal Data_de_Hoje50 As Date, ByVal Codigo_Produto50 As String) As List(Of LoteNaoVazio) 'ELE BUSCA TODOS OS LOTES QUE CHEGARAM ATÉ O PRÓPRIO DIA'
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = "CodigoLote, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial"
        Dim Campos_para_Seleccionar2 As String = ""
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        ' The date is pasted into the SQL as text and both sides go through CDATE, so it must be
        ' in a form the database can parse. Only lots registered on or before that day qualify,
        ' and the product code is the only bound parameter.
        Dim Criterio_user As String = "CodigoProduto = ? AND CDATE(DataRegistoDiario) <= CDATE('" & Data_de_Hoje50 & "')"
        Dim Comando As String = "SELECT " & Todos_Campos_para_Seleccionar & " FROM tb03LoteProdutos WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Dim Lista_de_Lotes As New List(Of LoteNaoVazio)
        Dim Contador As Integer = 0
        While Dta_Reader.Read
            Dim String_CodigoLote As String = Dta_Reader.GetString(0)
            Dim Quantidade_Inicial_Num As Integer = Dta_Reader.GetInt32(3)
            ' For each row, a new LoteSainte opens a second connection while this reader's
            ' connection is still open, and it sums Descontado for the lot up to the same date.
            Dim Lote_Saidas_INSTANCIA As New LoteSainte(String_de_conexao_local)
            Dim String_Quantidade_Que_Saiu_Num As Integer = _
             Lote_Saidas_INSTANCIA.BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_DESDE_QUE_ENTROU_NO_ARMAZEM(Data_de_Hoje50, String_CodigoLote)
            ' An initial 10 with 6 taken out gives 4, and the lot is kept. With 10 taken out the
            ' result is 0 and the lot is skipped, as it is for any negative result.
            Dim Quantidade_que_Existia_Neste_Lote As Integer = Quantidade_Inicial_Num - String_Quantidade_Que_Saiu_Num
            If Quantidade_que_Existia_Neste_Lote > 0 Then
                Dim LOTE_UNICO_INSTANCIA As New LoteNaoVazio(String_de_conexao_local)
                LOTE_UNICO_INSTANCIA.Id_Lote = String_CodigoLote
                LOTE_UNICO_INSTANCIA.Existencia_Inicial = Quantidade_Inicial_Num
                ' Expiry and price are read only for kept lots; a null DataExpiracao on a kept lot
                ' makes GetDateTime throw.
                LOTE_UNICO_INSTANCIA.Data_Expiracao = Dta_Reader.GetDateTime(2)
                ' The price is unit purchase price plus unit additional cost. GetDouble needs the
                ' sum to come back as a Double.
                LOTE_UNICO_INSTANCIA.Preco_Compra = Dta_Reader.GetDouble(1)
                LOTE_UNICO_INSTANCIA.Existencia = Quantidade_que_Existia_Neste_Lote
                ' Total is price times what remains, so price 13 with 4 remaining gives 52. Data_Compra
                ' is not set by this method.
                LOTE_UNICO_INSTANCIA.Total = LOTE_UNICO_INSTANCIA.Preco_Compra * LOTE_UNICO_INSTANCIA.Existencia
                Lista_de_Lotes.Add(LOTE_UNICO_INSTANCIA)
            End If
        End While
        Conect.Close()
        Return Lista_de_Lotes
    End Function
    ''' <summary>
    ''' Unlike the dated version, this relies on the Existencia column and does not recompute exits.
    ''' It fills Data_Compra from DataRegistoDiario and leaves Total at zero.
    ''' </summary>
    Public Function LISTAR_TODOS_LOTES_ORIGINAIS_NAO_VAZIOS_AGORA(ByVal Codigo_Produto50 As String) As List(Of LoteNaoVazio)
        Dim PRODUTO_FIFO_LIFO_INSTANCIA As New ProdutoLixoLixoLixo
        Dim Metodo_de_Custeio As String = ProdutoLixoLixoLixo.BUSCAR_METODO_DE_CUSTEIO(String_de_conexao_local, Codigo_Produto50)
        ' Each criterion starts with a space because the SQL below writes ORDER By with none after
        ' it. UCase makes the comparison case-insensitive, and any method other than FIFO or LIFO
        ' keeps the order by remaining stock, smallest first.
        Dim Criterio_de_Ordenacao As String = " Existencia Asc"
        If UCase(Metodo_de_Custeio) = "FIFO" Then
            ' FIFO puts the oldest registration first and LIFO the newest, with Numeracao breaking
            ' ties between lots registered on the same day.
            Criterio_de_Ordenacao = " DataRegistoDiario ASC, Numeracao Asc"
        ElseIf UCase(Metodo_de_Custeio) = "LIFO" Then
            Criterio_de_Ordenacao = " DataRegistoDiario DESC, Numeracao desc"
        End If
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = "CodigoLote, PrecoCompraUnitario + CustoAdicionalUnitario, DataExpiracao, QuantidadeInicial, Existencia, DataRegistoDiario"
        Dim Campos_para_Seleccionar2 As String = ""
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        ' Existencia > 0 is filtered in the SQL, so empty lots never reach the loop.
        Dim Criterio_user As String = "CodigoProduto = ? AND Existencia > 0"
        Dim Comando As String = "SELECT " & Todos_Campos_para_Seleccionar & " FROM tb03LoteProdutos WHERE " & Criterio_user & " ORDER By" & Criterio_de_Ordenacao & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Dim Lista_de_Lotes As New List(Of LoteNaoVazio)
        Dim Contador As Integer = 0
        While Dta_Reader.Read
            Contador = Contador + 1
            Dim LOTE_UNICO_INSTANCIA As New LoteNaoVazio(String_de_conexao_local)
            LOTE_UNICO_INSTANCIA.Id_Lote = Dta_Reader.GetString(0)
            LOTE_UNICO_INSTANCIA.Preco_Compra = Dta_Reader.GetDouble(1)
            LOTE_UNICO_INSTANCIA.Data_Expiracao = Dta_Reader.GetDateTime(2)
            LOTE_UNICO_INSTANCIA.Existencia_Inicial = Dta_Reader.GetInt32(3)
            LOTE_UNICO_INSTANCIA.Existencia = Dta_Reader.GetInt32(4)
            LOTE_UNICO_INSTANCIA.Data_Compra = Dta_Reader.GetDateTime(5)
            Lista_de_Lotes.Add(LOTE_UNICO_INSTANCIA)
        End While
        Conect.Close()
        Return Lista_de_Lotes
    End Function
End Class
