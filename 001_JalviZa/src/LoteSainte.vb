' Measures what left each lot by summing the Descontado column of tb03LoteHistorico, either on one
' day or up to a day. LISTAR_LOTES_FORNECEDORES_DESTE_DIA is the main path. It finds a product's
' lots that have rows on the target day, then for each lot combines that day's sum from
' BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_HOJE with a quantity from Lote and a purchase price from
' LoteEstoque. LoteNaoVazio uses the cumulative sum, and the last method lists every lot code with
' rows on a day, across all products. Each query opens its own connection from the constructor's
' string.
Imports Torvalor.EmpresaGERAL
Imports System.Data.OleDb

Public Class LoteSainte
    Private String_de_conexao_local As String
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local = String_de_conexao_local50
    End Sub
    Public Property Id_Lote As String
    ''' <summary>
    ''' ExistenciaAs6Horas and ExistenciaAs18Horas are set only by
    ''' LISTAR_LOTES_FORNECEDORES_DESTE_DIA, where the first is the second plus the quantity that
    ''' left.
    ''' </summary>
    Public Property ExistenciaAs6Horas As Integer
    Public Property ExistenciaAs18Horas As Integer
    Public Property Quantidade_que_Saiu As Integer
    Public Property Preco_de_Compra As Double
    ''### CRIADO EM 12/08/2021 ###'
    ''##### LISTAR_LOTES_FORNECEDORES_DESTE_DIAS_COM_EXISTENCIA #######'
    Public Function LISTAR_LOTES_FORNECEDORES_DESTE_DIA(ByVal Data_Alvo50 As Date, ByVal Codigo_Produto50 As String) As List(Of LoteSainte)
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = "CodigoLote"
        Dim Campos_para_Seleccionar2 As String = ""
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        ' The day is matched through CDATE on both sides, with the date pasted in as text.
        ' DISTINCT makes each lot code appear once, however many reductions it had that day.
        Dim Criterio_user As String = "CDATE(DataDesconto) = CDATE('" & Data_Alvo50 & "') and CodigoProduto = ?"
        Dim Comando As String = "SELECT distinct " & Todos_Campos_para_Seleccionar & " FROM tb03LoteHistorico WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Dim Lista_de_Lotes As New List(Of LoteSainte)
        ' This Lote instance is built once and reused for every row, while the LoteSainte and
        ' LoteEstoque helpers are created anew per row. The LoteSainte call opens another
        ' connection while this reader's connection stays open.
        Dim Lote_Estoque_instancia As New Lote(String_de_conexao_local) ''Criando a instância para donver chamar o método BUSCAR_QUANTIDADE_QUE_EXISTIA_NO_LOTE_NESTE_DIA'
        ''Criando o laço WHILE para passar por todas linhas selecionadas
        While Dta_Reader.Read
            Dim String_CodigoLote As String = Dta_Reader.GetString(0)
            Dim Lote_Saidas_INSTANCIA As New LoteSainte(String_de_conexao_local)
            Dim String_Quantidade_Que_Saiu_Num As Integer = Lote_Saidas_INSTANCIA.BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_HOJE(Data_Alvo50, String_CodigoLote)
            Dim Quantidade_que_Existia_Neste_Lote As Integer = Lote_Estoque_instancia.BUSCAR_QUANTIDADE_QUE_EXISTIA_NO_LOTE_NESTE_DIA(String_CodigoLote, Data_Alvo50)
            Dim LoteEstoque_instancia As New LoteEstoque(String_de_conexao_local)
            Dim LOTE_SAINTE_UNICO_INSTANCIA As New LoteSainte(String_de_conexao_local)
            LOTE_SAINTE_UNICO_INSTANCIA.Id_Lote = String_CodigoLote
            LOTE_SAINTE_UNICO_INSTANCIA.ExistenciaAs18Horas = Quantidade_que_Existia_Neste_Lote
            LOTE_SAINTE_UNICO_INSTANCIA.Quantidade_que_Saiu = String_Quantidade_Que_Saiu_Num
            ' The opening figure is rebuilt by adding back what left: a lot holding 5 at the end
            ' of the day after 3 left shows 8 at the start.
            LOTE_SAINTE_UNICO_INSTANCIA.ExistenciaAs6Horas = LOTE_SAINTE_UNICO_INSTANCIA.ExistenciaAs18Horas + LOTE_SAINTE_UNICO_INSTANCIA.Quantidade_que_Saiu
            ' The price comes from LoteEstoque for each lot, not from the history rows.
            LOTE_SAINTE_UNICO_INSTANCIA.Preco_de_Compra = LoteEstoque_instancia.BUSCAR_PRECO_DE_COMPRA_DO_PRODUTO_DE_UM_LOTE(String_CodigoLote)
            ' Lots whose sum for the day is zero, such as those whose rows all have Descontado 0,
            ' are left out even though the SELECT found them.
            If LOTE_SAINTE_UNICO_INSTANCIA.Quantidade_que_Saiu > 0 Then
                Lista_de_Lotes.Add(LOTE_SAINTE_UNICO_INSTANCIA)
            End If
        End While
        Conect.Close()
        Return Lista_de_Lotes
    End Function
    ''### CRIADO EM 12/08/2021 ###'
    ''##### FIM DO LISTAR_LOTES_FORNECEDORES_DESTE_DIAS_COM_EXISTENCIA #######'
    Public Function BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_HOJE(ByVal Data_Entrada_Diario50 As Date, ByVal Codigo_do_Lote50 As String) As Integer
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = ""
        Dim Campos_para_Seleccionar2 As String = "Descontado"
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        Dim Criterio_user As String = "CodigoLote = ? and CDATE(DataDesconto) = CDATE('" & Data_Entrada_Diario50 & "')"
        Dim Comando As String = "SELECT " & Todos_Campos_para_Seleccionar & " FROM tb03LoteHistorico WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoLote", If(Codigo_do_Lote50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Dim Quantidade_que_Saiu As Integer = 0
        While Dta_Reader.Read
            Quantidade_que_Saiu = Quantidade_que_Saiu + Dta_Reader.GetInt32(0)
        End While
        Conect.Close()
        Return Quantidade_que_Saiu
    End Function
    ''' <summary>
    ''' Computes the same sum as the daily version but with &lt;=, so every reduction on or before
    ''' Data_Alvo50 counts; rows of 2, 3 and 5 up to that date give 10.
    ''' </summary>
    Public Function BUSCAR_QUANTIDADE_QUE_SAIU_DESTE_LOTE_DESDE_QUE_ENTROU_NO_ARMAZEM(ByVal Data_Alvo50 As Date, ByVal Codigo_do_Lote50 As String) As Integer
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = ""
        Dim Campos_para_Seleccionar2 As String = "Descontado"
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        Dim Criterio_user As String = "CodigoLote = ? and CDATE(DataDesconto) <= CDATE('" & Data_Alvo50 & "')"
        Dim Comando As String = "SELECT " & Todos_Campos_para_Seleccionar & " FROM tb03LoteHistorico WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoLote", If(Codigo_do_Lote50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Dim Quantidade_que_Saiu As Integer = 0
        While Dta_Reader.Read
            Quantidade_que_Saiu = Quantidade_que_Saiu + Dta_Reader.GetInt32(0)
        End While
        Conect.Close()
        Return Quantidade_que_Saiu
    End Function
    ''### CRIADO EM 30/06/2020 ###'
    ''##### LISTAR_DIFERENTES_CODIGOS_DE_LOTES_ONDE_SAIU_PRODUTOS_HOJE #######'
    Public Function LISTAR_DIFERENTES_CODIGOS_DE_LOTES_ONDE_SAIU_PRODUTOS_HOJE(ByVal Data_Entrada_Diario50 As Date) As List(Of String) 'ELE BUSCA OS DIFERENTES CÓDIGOS DE LOTES ONDE SAIU PRODUTOS HOJE'
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = "CodigoLote"
        Dim Campos_para_Seleccionar2 As String = ""
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        ' There is no product filter and no parameter, only the day. Codes of all products come
        ' back, each once because of DISTINCT, in no set order.
        Dim Criterio_user As String = "CDATE(DataDesconto) = CDATE('" & Data_Entrada_Diario50 & "')"
        Dim Comando As String = "SELECT distinct " & Todos_Campos_para_Seleccionar & " FROM tb03LoteHistorico WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Dta_Reader = Comm.ExecuteReader()
        Dim Lista_de_Lotes As New List(Of String)
        While Dta_Reader.Read
            Lista_de_Lotes.Add(Dta_Reader.GetString(0))
        End While
        Conect.Close()
        Return Lista_de_Lotes
    End Function
End Class
