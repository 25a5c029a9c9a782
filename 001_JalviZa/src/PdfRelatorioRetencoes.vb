Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Data.OleDb

''' <summary>
''' Writes the withholding-tax report of a period: every confirmed, not annulled sale with tax
''' withheld at source (tb03VendasMercadoria.GlobalValorRetencaoNaFonte), one line each, and the
''' totals.
''' </summary>
Public Class PdfRelatorioRetencoes

    Public Shared Sub GERAR_RELATORIO_RETENCOES(CaminhoArquivo50 As String, Desde50 As Date, Ate50 As Date)
        Dim Conexao As New OleDbConnection(Navegacao.BUSCAR_STRING_DE_CONEXAO())
        Dim Comando As New OleDbCommand("SELECT CodigoDoDocumentoNoSaft, DataRegistoDiario, NomeCliente, NifDoCliente, GlobalValorLiquidoSemImposto, GlobalValorRetencaoNaFonte " &
                                        "FROM tb03VendasMercadoria WHERE Confirmada = True AND EstadoDoDocumento <> 'A' AND GlobalValorRetencaoNaFonte > 0 " &
                                        "AND DataRegistoDiario >= ? AND DataRegistoDiario <= ? ORDER BY Numeracao", Conexao)
        Comando.Parameters.AddWithValue("?", Desde50.Date)
        Comando.Parameters.AddWithValue("?", Ate50.Date)

        Dim Pagina As New Document(PageSize.A4, 40.0F, 40.0F, 40.0F, 40.0F)
        Dim Ficheiro As New FileStream(CaminhoArquivo50, FileMode.Create, FileAccess.Write, FileShare.None)
        PdfWriter.GetInstance(Pagina, Ficheiro)
        Pagina.Open()
        Dim FonteTitulo As New Font(Font.TIMES_ROMAN, 14, Font.BOLD)
        Dim FonteNormal As New Font(Font.TIMES_ROMAN, 9, Font.NORMAL)
        Dim FonteNegrito As New Font(Font.TIMES_ROMAN, 9, Font.BOLD)
        Pagina.Add(New Paragraph("RELATÓRIO DE RETENÇÃO NA FONTE", FonteTitulo))
        Pagina.Add(New Paragraph(Navegacao.NomeEmpresa & " - NIF: " & Navegacao.NifDaEmpresa, FonteNormal))
        Pagina.Add(New Paragraph("Período: " & Desde50.ToString("dd-MM-yyyy") & " a " & Ate50.ToString("dd-MM-yyyy") & vbNewLine & " ", FonteNormal))

        Dim Tabela As New PdfPTable(6)
        Tabela.WidthPercentage = 100
        Tabela.SetWidths(New Single() {2.2F, 1.3F, 3.0F, 1.6F, 1.6F, 1.6F})
        For Each Titulo In New String() {"Documento", "Data", "Cliente", "NIF", "Valor tributável", "Retenção"}
            Tabela.AddCell(New Phrase(Titulo, FonteNegrito))
        Next
        Dim TotalTributavel As Double = 0
        Dim TotalRetido As Double = 0
        Conexao.Open()
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader()
        While Leitor.Read()
            Dim Tributavel As Double = If(IsDBNull(Leitor(4)), 0, CDbl(Leitor(4)))
            Dim Retido As Double = CDbl(Leitor(5))
            TotalTributavel += Tributavel
            TotalRetido += Retido
            Tabela.AddCell(New Phrase(Leitor(0).ToString, FonteNormal))
            Tabela.AddCell(New Phrase(CDate(Leitor(1)).ToString("dd-MM-yyyy"), FonteNormal))
            Tabela.AddCell(New Phrase(Leitor(2).ToString, FonteNormal))
            Tabela.AddCell(New Phrase(Leitor(3).ToString, FonteNormal))
            Tabela.AddCell(New Phrase(Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Tributavel, False, "AOA", 4), FonteNormal))
            Tabela.AddCell(New Phrase(Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(Retido, False, "AOA", 4), FonteNormal))
        End While
        Conexao.Close()
        Dim Total As New PdfPCell(New Phrase("TOTAL", FonteNegrito))
        Total.Colspan = 4
        Tabela.AddCell(Total)
        Tabela.AddCell(New Phrase(Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalTributavel, False, "AOA", 4), FonteNegrito))
        Tabela.AddCell(New Phrase(Torvalor.Converter.COLOCAR_NO_FORMATO_CLIENTE(TotalRetido, False, "AOA", 4), FonteNegrito))
        Pagina.Add(Tabela)
        Pagina.Close()
        Ficheiro.Close()
    End Sub
End Class
