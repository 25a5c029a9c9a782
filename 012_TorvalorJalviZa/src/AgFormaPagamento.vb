Imports System.Data.OleDb
Imports Newtonsoft.Json

''' <summary>
''' One payment line of a sale. A sale's list is stored as a JSON array in QuadroDePagamentosJSON,
''' so renaming a property breaks reading JSON already saved.
''' </summary>
Public Class AgFormaPagamento

    Public Property Numeracao As String

    Public Property CodigoFormaPagamento As String
    Public Property NomeForma As String
    ''' <summary>
    ''' Valor is text, so the JSON holds it as a string, not a number.
    ''' </summary>
    Public Property Valor As String

    ''' <summary>
    ''' Carrega a lista de formas de pagamento da base de dados pelo ID da venda.
    ''' </summary>
    ''' <param name="St50">String de conexão com a base de dados</param>
    ''' <param name="CodigoVenda50">Código da venda</param>
    ''' <returns>Lista de formas de pagamento ou lista vazia se não existir</returns>
    Public Shared Function BUSCAR_LISTA_DA_BD_PAGAMENTOS(St50 As String, CodigoVenda50 As String) As List(Of AgFormaPagamento)
        Dim Cm As New OleDbCommand
        Dim Cn As New OleDbConnection
        Dim Dr As OleDbDataReader

        Cn.ConnectionString = St50
        Cn.Open()

        Dim sql = "SELECT QuadroDePagamentosJSON FROM tb03VendasMercadoria WHERE CodigoVenda = ?"


        Cm.CommandText = sql
        Cm.CommandType = CommandType.Text
        Cm.Connection = Cn
        ' OleDb binds "?" placeholders by position and ignores the "@CodigoVenda" name. A null
        ' code is sent as an empty string.
        Cm.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, String.Empty))
        Dr = Cm.ExecuteReader


        ' "Vazio" marks a missing row or a DBNull column; the check below treats it like blank
        ' text.
        Dim Json50 As String = "Vazio"

        ' Only the first matching row is read; any further row with the same CodigoVenda is
        ' ignored.
        If Dr.Read Then
            Json50 = If(IsDBNull(Dr("QuadroDePagamentosJSON")), "Vazio", Dr("QuadroDePagamentosJSON").ToString)
        End If

        Cn.Close()

        If String.IsNullOrWhiteSpace(Json50) OrElse Json50 = "Vazio" Then
            Return New List(Of AgFormaPagamento)()

        Else
            ' A stored JSON value of "null" deserialises to Nothing rather than an empty list.
            Dim Resultado = JsonConvert.DeserializeObject(Of List(Of AgFormaPagamento))(Json50)
            Return Resultado

        End If
    End Function

    ''' <summary>
    ''' Carrega diretamente o JSON da forma de pagamento da base de dados
    ''' </summary>
    ''' <param name="St50">String de conexão com a base de dados</param>
    ''' <param name="CodigoVenda50">Código da venda</param>
    ''' <returns>String JSON da forma de pagamento</returns>
    Public Shared Function BUSCAR_JSON_DIRECTAMENTE(St50 As String, CodigoVenda50 As String) As String
        Dim Cm As New OleDbCommand
        Dim Cn As New OleDbConnection
        Dim Dr As OleDbDataReader

        Cn.ConnectionString = St50
        Cn.Open()

        Dim sql = "SELECT QuadroDePagamentosJSON FROM tb03VendasMercadoria WHERE CodigoVenda = ?"
        sql = sql
        Cm.CommandText = sql
        Cm.CommandType = CommandType.Text
        Cm.Connection = Cn
        Cm.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, String.Empty))
        Dr = Cm.ExecuteReader


        ' Callers get the literal "Vazio" when there is no row or no JSON;
        ' CONVERTER_JSON_PARA_LISTA accepts that marker.
        Dim Json50 As String = "Vazio"

        If Dr.Read() Then
            Json50 = If(IsDBNull(Dr("QuadroDePagamentosJSON")), "Vazio", Dr("QuadroDePagamentosJSON").ToString)
        End If

        Cn.Close()

        Return Json50
    End Function

    ''' <summary>
    ''' Converte uma string JSON em uma lista de AgFormaPagamento
    ''' </summary>
    ''' <param name="Json50">String JSON a converter</param>
    ''' <returns>Lista de formas de pagamento</returns>
    Public Shared Function CONVERTER_JSON_PARA_LISTA(Json50 As String) As List(Of AgFormaPagamento)
        Try
            If String.IsNullOrWhiteSpace(Json50) OrElse Json50 = "Vazio" Then
                Return New List(Of AgFormaPagamento)()
            Else
                Dim Resultado = JsonConvert.DeserializeObject(Of List(Of AgFormaPagamento))(Json50)
                Return Resultado
            End If
        Catch ex As Exception
            ' Only the inner message text is carried; the inner exception is not attached.
            Throw New Exception("Erro ao converter JSON para lista de formas de pagamento: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Converte uma lista de AgFormaPagamento em uma string JSON
    ''' </summary>
    ''' <param name="Lista50">Lista de formas de pagamento</param>
    ''' <returns>String JSON</returns>
    Public Shared Function CONVERTER_LISTA_PARA_JSON(Lista50 As List(Of AgFormaPagamento)) As String
        Try
            ' A Nothing list serialises to "null", which CONVERTER_JSON_PARA_LISTA turns back into
            ' Nothing.
            Dim Resultado = JsonConvert.SerializeObject(Lista50, Formatting.None)
            Return Resultado
        Catch ex As Exception
            Throw New Exception("Erro ao converter lista de formas de pagamento para JSON: " & ex.Message)
        End Try
    End Function
End Class
