' Models a product with stock, a service flag, a sale price, and retention and VAT rates, and
' converts product lists to and from indented JSON through Newtonsoft. Serialization failures come
' back as a one-field JSON error object. Deserialization failures show a message box and return an
' empty list, so neither path throws.
Imports System.Collections.Generic
Imports Newtonsoft.Json

Public Class BalcaoProduto
    Property CodigoProduto As String = "0"
    Property NomeProduto As String = "0"
    Property EstoqueActual As String = "0"
    Property EhServico As Boolean = "0"
    Property PrecoVenda As Double = "0"
    Property TaxaRetencao As Double = "0"
    Property TaxaIva As Double = "0"

    Public Shared Function CRIAR_LISTA() As List(Of BalcaoProduto)
        Dim L = New List(Of BalcaoProduto)
        Dim C As New BalcaoProduto

        ' One default instance is added three times, so the list holds three references to the
        ' same object.
        L.Add(C)
        L.Add(C)
        L.Add(C)
        Return L
    End Function

    Public Shared Function CRIAR_JSON_apartir_da_LISTA(Lista50 As List(Of BalcaoProduto)) As String
        Try
            Return Newtonsoft.Json.JsonConvert.SerializeObject(Lista50, Formatting.Indented)
        Catch ex As Exception
            ' Double quotes in the exception message become single quotes so the hand-built object
            ' stays valid JSON, for example {"erro":"message"}.
            Return "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
        End Try
    End Function
    Public Shared Function CONVERTER_DE_JSON_PARA_LISTA(Json50 As String) As List(Of BalcaoProduto)
        Try
            If String.IsNullOrWhiteSpace(Json50) Then Return New List(Of BalcaoProduto)
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of BalcaoProduto))(Json50)
        Catch ex As Exception
            MessageBox.Show("Erro ao converter JSON: " & ex.Message)
            Return New List(Of BalcaoProduto)
        End Try
    End Function

    Public Shared Function SOLICITAR_LISTA_TESTE(Lista50 As List(Of BalcaoProduto)) As String
        Dim Lista As List(Of BalcaoProduto) = CRIAR_LISTA()
        Try
            Return Newtonsoft.Json.JsonConvert.SerializeObject(Lista, Formatting.Indented)
        Catch ex As Exception
            Return "{""erro"":""" & ex.Message.Replace("""", "'") & """}"
        End Try
    End Function

End Class
