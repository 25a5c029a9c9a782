' Turns a JSON array of entries with DescricaoIpu, TaxaIpu, IncidenciaIpu and ValorIpu keys into
' four CRLF-joined columns whose n-th lines belong to the same entry, formatting the rate with the
' "%" label and the other two numbers with "AOA". There is no error handling here, so invalid
' JSON, a missing key or a non-numeric value throws out of the constructor and no property is set.
Imports Newtonsoft.Json.Linq
Imports Torvalor.Converter

Public Class FacturaRetencoes

    Public Property DescricaoIpu As String
    Public Property TaxaIpu As String
    Public Property IncidenciaIpu As String
    Public Property ValorIpu As String

    Sub New(Json50 As String)
        Dim arr As JArray = JArray.Parse(Json50)
        Dim DescricaoList As New List(Of String)
        Dim TaxaList As New List(Of String)
        Dim IncidenciaList As New List(Of String)
        Dim ValorList As New List(Of String)

        ' Percorrendo os objetos JSON
        For Each obj As JObject In arr
            DescricaoList.Add(obj("DescricaoIpu").ToString)

            Dim ValorAConverter As String = obj("TaxaIpu")
            ' Each numeric field is read as text and converted by Visual Basic to Double, which
            ' follows the current culture's number format.
            Dim Valor_ As Double = ValorAConverter
            Dim valor_NoFormatoCliente As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_, False, "%", 4)
            TaxaList.Add(valor_NoFormatoCliente)

            Dim ValorAConverter1 As String = obj("IncidenciaIpu")
            Dim Valor_1 As Double = ValorAConverter1
            Dim valor_NoFormatoCliente1 As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_1, False, "AOA", 4)
            IncidenciaList.Add(valor_NoFormatoCliente1)

            Dim ValorAConverter2 As String = obj("ValorIpu")
            Dim Valor_2 As Double = ValorAConverter2
            Dim valor_NoFormatoCliente2 As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_2, False, "AOA", 4)
            ValorList.Add(valor_NoFormatoCliente2)
        Next

        DescricaoIpu = String.Join(vbCrLf, DescricaoList)
        TaxaIpu = String.Join(vbCrLf, TaxaList)
        IncidenciaIpu = String.Join(vbCrLf, IncidenciaList)
        ValorIpu = String.Join(vbCrLf, ValorList)

    End Sub

End Class
