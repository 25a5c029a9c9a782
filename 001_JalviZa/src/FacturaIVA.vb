' Turns a JSON array of VAT entries into four display strings, one per column, where each entry
' adds one line and the n-th line of every property belongs to the same entry. The rate goes
' through COLOCAR_NO_FORMATO_CLIENTE with the "%" label and the base and amount with "AOA", all
' with False and 4, while the description is kept as read.
Imports System.Diagnostics
Imports Newtonsoft.Json.Linq
Imports Torvalor.Converter

Public Class FacturaIVA
    Public Property DescricaoIva As String
    Public Property TaxaIva As String
    Public Property IncidenciaIva As String

    Public Property ValorIva As String

    Sub New(Json50 As String)
        Dim DescricaoIvaList As New List(Of String)
        Dim TaxaIvaList As New List(Of String)
        Dim IncidenciaIvaList As New List(Of String)
        Dim ValorIvaList As New List(Of String)

        Dim arr As JArray
        ' Any parse or conversion error is caught and traced. An entry that fails is left out
        ' of every column, and the constructor still finishes, joining the lines gathered.
        Try

            arr = JArray.Parse(Json50)

            ' The cast of each element to JObject happens outside the inner Try, so an element
            ' that is not an object ends the whole loop through the outer Catch, keeping only the
            ' entries already added.
            For Each obj As JObject In arr
              Try
                Dim DescricaoIva_ As String = obj("DescricaoIva").ToString

                Dim ValorAConverter As String = obj("TaxaIva")
                Dim Valor_ As Double = ValorAConverter
                Dim valor_NoFormatoCliente As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_, False, "%", 4)

                Dim ValorAConverter1 As String = obj("IncidenciaIva")
                Dim Valor_1 As Double = ValorAConverter1
                Dim valor_NoFormatoCliente1 As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_1, False, "AOA", 4)

                Dim ValorAConverter2 As String = obj("ValorIva")
                Dim Valor_2 As Double = ValorAConverter2
                Dim valor_NoFormatoCliente2 As String = COLOCAR_NO_FORMATO_CLIENTE(Valor_2, False, "AOA", 4)
                ' The four Adds come only after all three conversions succeed, so a failing entry
                ' leaves no partial row and the columns stay aligned.
                DescricaoIvaList.Add(DescricaoIva_)
                TaxaIvaList.Add(valor_NoFormatoCliente)
                IncidenciaIvaList.Add(valor_NoFormatoCliente1)
                ValorIvaList.Add(valor_NoFormatoCliente2)
              Catch exEntrada As Exception
                Trace.TraceError("FacturaIVA: " & exEntrada.ToString)
              End Try
            Next
        Catch ex As Exception
            Trace.TraceError("FacturaIVA: " & ex.ToString)
        End Try

        ' For two entries the description becomes "A" & vbCrLf & "B"; an empty or unparsable array
        ' gives empty strings.
        DescricaoIva = String.Join(vbCrLf, DescricaoIvaList)
        TaxaIva = String.Join(vbCrLf, TaxaIvaList)
        IncidenciaIva = String.Join(vbCrLf, IncidenciaIvaList)
        ValorIva = String.Join(vbCrLf, ValorIvaList)
    End Sub

End Class
