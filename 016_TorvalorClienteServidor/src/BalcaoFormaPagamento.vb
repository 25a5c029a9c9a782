' Mirrors the customer class, with the same three string properties and defaults, a
' JSON-to-string-list helper and a sample list builder. Blank input or a JSON error both return an
' empty list instead of an exception.
Imports System.Collections.Generic
Imports Newtonsoft.Json

Public Class BalcaoFormaPagamento
    Property CodigoCliente As String = "0"
    Property NomeCliente As String = "Carlos Sousa"
    Property TipoDeContabilidade As String = "0"

    Public Shared Function CONVERTER_JSON_PARA_LISTA_DE_STRING(Json50 As String) As List(Of String)
        Try
            ' Null or whitespace input skips deserialization entirely.
            If String.IsNullOrWhiteSpace(Json50) Then Return New List(Of String)
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of String))(Json50)
        Catch ex As Exception
            ' The error goes to a message box, so the caller only sees the empty list and cannot
            ' tell it apart from blank input.
            MessageBox.Show("Erro ao converter JSON: " & ex.Message)
            Return New List(Of String)
        End Try
    End Function

    Public Shared Function CRIAR_LISTA() As List(Of BalcaoFormaPagamento)
        Dim L = New List(Of BalcaoFormaPagamento)
        Dim C As New BalcaoFormaPagamento

        ' All four entries reference one object, so editing any of them changes every entry.
        L.Add(C)
        L.Add(C)
        L.Add(C)
        L.Add(C)
        Return L
    End Function

    Public Shared Function CRIAR_JSON_apartir_da_LISTA(Lista50 As List(Of BalcaoFormaPagamento)) As String
        Return "Json"
    End Function
End Class
