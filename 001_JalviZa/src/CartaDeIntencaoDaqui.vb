' Writes a customer letter of intent as a PDF with iTextSharp. The letter holds a header table
' with the company logo and contact data, the addressee block, a subject line, four fixed body
' paragraphs, a place-and-date line and a signature block. GERAL_CARTA_DE_INTENCAO1 takes company
' data from DadosDaEmpresa and the customer from ClienteDaqui, gets the body text from the four
' paragraph functions and the date line from CriarDataAssinatura, then adds everything to the
' document in reading order. A RodapeComPaginacao instance is attached to the writer before the
' document opens. It draws a footer on every page and fills in the page total only when the
' document closes.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Data.OleDb
Public Class CartaDeIntencaoDaqui
    ''' <summary>
    ''' Classe para gerar Carta do Cliente
    ''' </summary>
    ''' 
    Public Shared Sub GERAL_CARTA_DE_INTENCAO1(St As String, IdCliente50 As String, caminhoArquivo As String, UsernameLogado50 As String)
        ' Buscar dados da empresa
        Dim Empresa As New Torvalor.ACCESS.DadosDaEmpresa(St, UsernameLogado50)

        Dim cli As New ClienteDaqui
        cli = ClienteDaqui.BUSCAR_UM_CLIENTE_POR_CODIGO(St, IdCliente50)
        ' Declarar variaveis
        Dim NomeDoCliente As String = cli.Nome_Cliente
        Dim ProvinciaDoCliente As String = cli.NomeProvincia
        Dim Genero As String = cli.GeneroDoCliente
        ' The addressee line defaults to "AO" and switches to "À" only for "F" or "FEMININO" in
        ' any letter case. Any other gender value, including empty, keeps "AO".
        Dim revedor = "AO"
        If UCase(Genero) = "F" Or UCase(Genero) = "FEMININO" Then
            revedor = "À"

        End If
        ' On A4 (595 points wide) with 65-point side margins, the text width is 465 points. The
        ' 50-point bottom margin leaves room for the footer drawn 20 points below it.
        Dim Pagina As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 65.0F, 65.0F, 30.0F, 50.0F)
        Dim PdfWriter As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim FileStream As FileStream = Nothing
        Try
            ' Criar diretório se não existir
            Dim diretorioCompleto = Path.GetDirectoryName(caminhoArquivo)
            If Not String.IsNullOrEmpty(diretorioCompleto) AndAlso Not Directory.Exists(diretorioCompleto) Then
                Directory.CreateDirectory(diretorioCompleto)
            End If

            ' Criar o ficheiro e o escritor do PDF
            FileStream = New FileStream(caminhoArquivo, FileMode.Create, FileAccess.Write, FileShare.None)
            ' Both the writer and the page event must be in place before Pagina.Open. Open raises
            ' OnOpenDocument, which creates the page-total template that every footer embeds.
            PdfWriter = PdfWriter.GetInstance(Pagina, FileStream)

            ' Adicionar evento de paginação
            PdfWriter.PageEvent = New PaginacaoEvent.RodapeComPaginacao


            ' Abrir o documento
            Pagina.Open()

            ' Definindo fontes
            Dim fontTitulo As New Font(Font.TIMES_ROMAN, 14, Font.BOLD)
            Dim fontNormal As New Font(Font.TIMES_ROMAN, 11, Font.NORMAL, BaseColor.BLACK)
            Dim fontTitulo11 As New Font(Font.TIMES_ROMAN, 11, Font.NORMAL)
            Dim fontNegrito As New Font(Font.TIMES_ROMAN, 11, Font.BOLD)
            Dim fontRodape As New Font(Font.TIMES_ROMAN, 9, Font.ITALIC, BaseColor.GRAY)
            Dim fontDesc As New Font(Font.TIMES_ROMAN, 10, Font.BOLD)

            ' ==================== CABEÇALHO COM LOGOTIPO ====================

            ' Dados da Empresa
            Dim Empresa_Nome As String = Empresa.NomeEmpresa
            Dim Empresa_Endereco As String = Empresa.Endereco
            Dim Empresa_NIF As String = Empresa.NifEmpresa
            Dim Empresa_Site As String = Empresa.Site
            Dim Empresa_Telefone As String = Empresa.Telefone
            Dim Empresa_Email As String = Empresa.Email

            ' Nome do cliente
            Dim NomeCliente As String = NomeDoCliente
            Dim EnderecoDoCliente As String = ProvinciaDoCliente
            Dim Nome As String = Empresa.NomeFuncionarioLogado
            ' The logo path comes from shared state in Navegacao. A missing path, or an image
            ' iTextSharp cannot load, falls back to the text "[LOGO]".
            Dim Logo As String = Navegacao.CaminhoCompletoDoLogotipo80
            ' The paragraph functions return strings typed as Object. They are later placed in a
            ' String array through implicit conversion.
            Dim Paragrafo1 As Object = CriarPrimeiroParagrafo()
            Dim Paragrafo2 As Object = CriarSegundoParagrafo()
            Dim Paragrafo3 As Object = CriarTerceiroParagrafo()
            Dim Paragrafo4 As Object = CriarQuartoParagrafo()
            Dim DataDaAasinatura As String = CriarDataAssinatura()

            ' ==================== CABEÇALHO COM LOGOTIPO (VERSÃO CORRIGIDA) ====================

            ' Tabela do cabeçalho
            Dim cabecalhoTable As New PdfPTable(2)
            cabecalhoTable.WidthPercentage = 100
            ' Relative widths 20:80 over the 465-point text width give about 93 points for the
            ' logo and 372 for the company data.
            cabecalhoTable.SetWidths({20, 80})

            ' Célula do logotipo
            Dim cellLogo As New PdfPCell()
            cellLogo.Border = 0
            cellLogo.VerticalAlignment = Element.ALIGN_MIDDLE
            cellLogo.PaddingRight = 10

            If Not String.IsNullOrEmpty(Logo) AndAlso File.Exists(Logo) Then
                Try
                    Dim logoImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Logo)
                    ' ScaleToFit keeps the image's aspect ratio within a 100 × 70 point box.
                    logoImage.ScaleToFit(100, 70)
                    cellLogo.AddElement(logoImage)
                Catch ex As Exception
                    cellLogo.AddElement(New Paragraph("[LOGO]", fontTitulo11))
                End Try
            Else
                cellLogo.AddElement(New Paragraph("[LOGO]", fontTitulo11))
            End If

            cabecalhoTable.AddCell(cellLogo)

            ' Célula com os dados da empresa
            Dim cellDadosEmpresa As New PdfPCell()
            cellDadosEmpresa.Border = 0
            cellDadosEmpresa.VerticalAlignment = Element.ALIGN_MIDDLE
            cellDadosEmpresa.PaddingLeft = 0

            Dim dadosEmpresa As New Paragraph()
            dadosEmpresa.Alignment = Element.ALIGN_LEFT
            dadosEmpresa.Add(New Chunk(Empresa_Nome, fontDesc))
            ' The CRLF chunks break lines inside one paragraph, so all company lines stay in a
            ' single cell.
            dadosEmpresa.Add(New Chunk(vbCrLf, fontTitulo11))
            dadosEmpresa.Add(New Chunk(Empresa_Endereco, fontTitulo11))
            dadosEmpresa.Add(New Chunk(vbCrLf, fontTitulo11))
            dadosEmpresa.Add(New Chunk("NIF: " & Empresa_NIF & " | Tel: " & Empresa_Telefone, fontTitulo11))
            dadosEmpresa.Add(New Chunk(vbCrLf, fontTitulo11))
            dadosEmpresa.Add(New Chunk("Email: " & Empresa_Email & " | Site: " & Empresa_Site, fontTitulo11))

            cellDadosEmpresa.AddElement(dadosEmpresa)
            cabecalhoTable.AddCell(cellDadosEmpresa)

            Pagina.Add(cabecalhoTable)

            ' ==================== ESPAÇAMENTO E DADOS DO CLIENTE ====================
            Pagina.Add(New Paragraph(" ") With {.SpacingAfter = 10})

            ' Tabela para alinhar os dados do cliente à direita
            Dim dadosClienteTable As New PdfPTable(2)
            dadosClienteTable.WidthPercentage = 100
            ' The empty left cell fills half the width, pushing the addressee block into the right
            ' half of the page.
            dadosClienteTable.SetWidths({50, 50})

            ' Coluna ESQUERDA (vazia) para alinhar o bloco do cliente ao meio
            Dim cellEsquerda As New PdfPCell()
            cellEsquerda.Border = 0
            cellEsquerda.FixedHeight = 30
            dadosClienteTable.AddCell(cellEsquerda)

            ' Coluna DIREITA com dados do cliente
            Dim cellDireita As New PdfPCell()
            cellDireita.Border = 0
            cellDireita.PaddingLeft = 10

            Dim dadosCliente As New Paragraph()
            dadosCliente.Add(New Chunk(revedor, fontNegrito))
            dadosCliente.Add(New Chunk(vbCrLf, fontTitulo11))
            dadosCliente.Add(New Chunk(NomeCliente, fontNegrito))
            dadosCliente.Add(New Chunk(vbCrLf, fontTitulo11))
            dadosCliente.Add(New Chunk(EnderecoDoCliente, fontTitulo11))

            cellDireita.AddElement(dadosCliente)
            dadosClienteTable.AddCell(cellDireita)

            Pagina.Add(dadosClienteTable)
            Pagina.Add(New Paragraph(" ") With {.SpacingAfter = 15})

            ' ==================== ASSUNTO ====================
            Pagina.Add(New Paragraph("Assunto: CARTA DE INTENÇÃO E APRESENTAÇÃO", fontNegrito) With {.SpacingAfter = 12})

            ' Paragraphs that are empty or whitespace are skipped. Emptying one paragraph function
            ' drops that paragraph without leaving a gap.
            Dim paragrafos As String() = {Paragrafo1, Paragrafo2, Paragrafo3, Paragrafo4}

            For Each paragrafo In paragrafos
                If Not String.IsNullOrWhiteSpace(paragrafo) Then
                    Dim para As New Paragraph(paragrafo, fontTitulo11)
                    para.Alignment = Element.ALIGN_JUSTIFIED
                    para.FirstLineIndent = 20 ' Indentação da primeira linha (20 pontos)
                    ' With the 11-point font, the 1.5 multiplier gives 16.5 points between
                    ' baselines.
                    para.SetLeading(0, 1.5) ' Altura da linha de 1.5
                    para.SpacingAfter = 8 ' Margem inferior de 8 pontos
                    Pagina.Add(para)
                End If
            Next
            Pagina.Add(New Paragraph(DataDaAasinatura, fontTitulo11) With {.Alignment = Element.ALIGN_CENTER, .SpacingBefore = 15, .SpacingAfter = 10})

            ' ==================== ESPAÇAMENTO PARA ASSINATURA ====================
            Pagina.Add(New Paragraph(" ") With {.SpacingAfter = 20})


            ' ==================== ASSINATURA ====================
            Dim assinaturaTable As New PdfPTable(1)
            assinaturaTable.WidthPercentage = 100
            assinaturaTable.HorizontalAlignment = Element.ALIGN_CENTER

            ' "O GERENTE DA EMPRESA" (com espaço para assinatura)
            Dim cellCargo As New PdfPCell(New Phrase("O GERENTE DA EMPRESA", fontNegrito))
            cellCargo.Border = 0
            cellCargo.HorizontalAlignment = Element.ALIGN_CENTER
            cellCargo.PaddingTop = 5
            assinaturaTable.AddCell(cellCargo)

            ' Linha para assinatura
            Dim cellLinha As New PdfPCell(New Phrase("___________________________________", fontNormal))
            cellLinha.Border = 0
            cellLinha.HorizontalAlignment = Element.ALIGN_CENTER
            assinaturaTable.AddCell(cellLinha)

            ' Nome do funcionário
            Dim cellNome As New PdfPCell(New Phrase(Nome, fontTitulo11))
            cellNome.Border = 0
            cellNome.HorizontalAlignment = Element.ALIGN_CENTER
            cellNome.PaddingTop = 5
            assinaturaTable.AddCell(cellNome)

            Pagina.Add(assinaturaTable)




        Catch ex As Exception
            Throw New Exception("Erro ao criar PDF: " & ex.Message, ex)
        Finally
            ' Garantir que tudo seja liberado
            If Pagina IsNot Nothing AndAlso Pagina.IsOpen() Then
                Pagina.Close()
            End If
            If FileStream IsNot Nothing Then
                FileStream.Close()
                FileStream.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the fixed company presentation text. String.Concat of a single string returns it
    ''' unchanged.
    ''' </summary>
    Public Shared Function CriarPrimeiroParagrafo() As Object
        Dim Arte1 As String
        Arte1 = "EXEMPLAR – SOLUÇÕES TECNOLÓGICAS (SU), LDA é uma Empresa de direito angolano, registada com o NIF "
        Dim Arte2 As String
        Arte2 = "nº 5000000000, apoiada no desenvolvimento do nosso país. "
        Dim Arte3 As String
        Arte3 = "estamos vocacionados na criação de serviços e produtos tecnológicos que visam simplificar a vida do gestor, "
        Dim Arte4 As String
        Arte4 = "tanto em empresas, como instituições públicas e privadas. "
        Dim Arte5 As String
        Arte5 = "Somos parceiros sociais do Estado angolano, no que tange à nossa vocação. Desta feita demos também o "
        Dim Arte6 As String
        Arte6 = "nosso contributo numa das grandes premissas do Estado angolano, o fomento de emprego, "
        Dim Arte7 As String
        Arte7 = "com a criação de postos de trabalho, proporcionando assim o desenvolvimento e a diversificação da economia angolana, "
        Dim Arte8 As String
        Arte8 = "para mais qualidade e dignidade à vida humana."
        Dim St1 As String
        St1 = Arte1 & Arte2 & Arte3 & Arte4 & Arte5 & Arte6 & Arte7 & Arte8
        Return String.Concat(St1)
    End Function
    ''' <summary>
    ''' Arte7 and Arte8 are empty, so the paragraph ends with the greeting sentence.
    ''' </summary>
    Public Shared Function CriarSegundoParagrafo() As Object
        Dim Arte1 As String
        Arte1 = "A nossa empresa sentir-se-á honrada em fazer parte da lista de empresas prestadoras de serviços "
        Dim Arte2 As String
        Arte2 = "na vossa instituição. Desde já colocamo-nos à disposição de Vossas Excelências "
        Dim Arte3 As String
        Arte3 = "para servi-los e dar qualquer esclarecimento adicional. "
        Dim Arte4 As String
        Arte4 = "Almejando vossa decisão positiva e na certeza de servirmos com rigor e profissionalismo, "
        Dim Arte5 As String
        Arte5 = "a confiança que depositarem à nossa empresa. "
        Dim Arte6 As String
        Arte6 = "Aproveitamos desde já, desejar-lhes saudações laborais."
        Dim Arte7 As String
        Arte7 = ""
        Dim Arte8 As String
        Arte8 = ""
        Dim St2 As String
        St2 = Arte1 & Arte2 & Arte3 & Arte4 & Arte5 & Arte6 & Arte7 & Arte8
        Return String.Concat(St2)
    End Function
    ''' <summary>
    ''' The two pieces rejoin in the middle of a word, so the printed text reads continuously.
    ''' </summary>
    Public Shared Function CriarTerceiroParagrafo() As Object
        Dim Arte1 As String
        Arte1 = "Eis em anexo a documentação legal da Empresa e a descrição dos serviço"
        Dim Arte2 As String
        Arte2 = "s que prestamos."
        Dim Arte3 As String
        Arte3 = ""
        Dim St3 As String
        St3 = Arte1 & Arte2 & Arte3
        Return String.Concat(St3)
    End Function
    Public Shared Function CriarQuartoParagrafo() As Object
        Dim Arte1 As String
        Arte1 = "Sem outro assunto, de momento. Subscrevemo-nos com alta estima e consideração."
        Dim Arte2 As String
        Arte2 = ""

        Return Arte1 & Arte2
    End Function
    ''' <summary>
    ''' The day is printed without a leading zero, and the month name is taken from the pt-PT
    ''' culture and upper-cased. Example: the 5th of March gives "AOS 5 DE MARÇO DE" followed by the
    ''' year, after the fixed place name.
    ''' </summary>
    Public Shared Function CriarDataAssinatura() As Object
        Dim Arte1 As String
        Dim Hoje As Date = Date.Now
        Arte1 = "ÚÍGE, AOS " & Hoje.Day & " DE " & Hoje.ToString("MMMM", New System.Globalization.CultureInfo("pt-PT")).ToUpper() & " DE " & Hoje.Year

        Return Arte1
    End Function
End Class
''' <summary>
''' The letter writer attaches the nested RodapeComPaginacao as its page event.
''' </summary>
Public Class PaginacaoEvent
    Inherits PdfPageEventHelper

    Private fonteRodape As New Font(Font.HELVETICA, 9, Font.ITALIC, BaseColor.GRAY)
    Private NomeDaEmpresa80 As String = "EXEMPLAR - SOLUÇÕES TECNOLÓGICAS"
    Private EnderecoDaEmpresa80 As String = "Uíge, Rua Exemplo, 001"
    Private NifDaEmpresa80 As String = "5000000000"
    Private TelefoneDaEmpresa80 As String = "900000000 / 900000001"
    Private SiteDaEmpresa80 As String = "www.exemplar.example"
    Private EmailDaEmpresa80 As String = "geral@exemplar.example"
    ''' <summary>
    ''' The page total is unknown while pages are written. Every footer therefore embeds the same
    ''' template, which is filled once at close, so all pages show the same total.
    ''' </summary>
    Public Class RodapeComPaginacao
        Inherits PdfPageEventHelper

        Private fonteRodape As New Font(Font.HELVETICA, 9, Font.ITALIC, BaseColor.GRAY)

        ' Variável para armazenar o total de páginas
        Private totalPaginas As Integer = 0
        Private modeloTotal As PdfTemplate

        Public Overrides Sub OnOpenDocument(writer As PdfWriter, document As Document)
            MyBase.OnOpenDocument(writer, document)
            ' Inicializar contador de páginas
            totalPaginas = 0
            ' The template is 30 by 12 points, room for a short number in the 9-point footer font.
            modeloTotal = writer.DirectContent.CreateTemplate(30, 12)
        End Sub

        Public Overrides Sub OnEndPage(writer As PdfWriter, document As Document)
            MyBase.OnEndPage(writer, document)

            ' Atualizar contador de páginas
            totalPaginas = writer.PageNumber

            ' Estilizar o rodapé
            Dim mensagemEsquerda As New Paragraph("Processado por software Angogestão [Versão 8.4]", fonteRodape)
            mensagemEsquerda.Alignment = Element.ALIGN_LEFT

            ' Criar tabela para layout do rodapé
            Dim rodapeTable As New PdfPTable(2)
            rodapeTable.WidthPercentage = 100
            ' WriteSelectedRows places the table at an absolute position, so TotalWidth must be
            ' set; it is 465 points on A4 here. The 70:30 split gives 325.5 points for the message
            ' and 139.5 for the numbering.
            rodapeTable.TotalWidth = document.PageSize.Width - document.LeftMargin - document.RightMargin
            rodapeTable.SetWidths(New Single() {70, 30}) ' 70% para mensagem, 30% para paginação

            ' Adicionar célula com mensagem à esquerda
            Dim cellMensagem As New PdfPCell(mensagemEsquerda)
            cellMensagem.Border = Rectangle.NO_BORDER
            cellMensagem.HorizontalAlignment = Element.ALIGN_LEFT
            cellMensagem.PaddingTop = 10
            rodapeTable.AddCell(cellMensagem)

            ' Adicionar célula com numeração à direita
            Dim paginacao As New Paragraph($"Página {writer.PageNumber} de ", fonteRodape)
            paginacao.Add(New Chunk(iTextSharp.text.Image.GetInstance(modeloTotal), 0, 0))
            paginacao.Alignment = Element.ALIGN_RIGHT

            Dim cellPaginacao As New PdfPCell(paginacao)
            cellPaginacao.Border = Rectangle.NO_BORDER
            cellPaginacao.HorizontalAlignment = Element.ALIGN_RIGHT
            cellPaginacao.PaddingTop = 10
            rodapeTable.AddCell(cellPaginacao)

            ' Escrever a tabela no rodapé
            rodapeTable.WriteSelectedRows(0, -1, document.LeftMargin, document.BottomMargin - 20, writer.DirectContent)
        End Sub

        Public Overrides Sub OnCloseDocument(writer As PdfWriter, document As Document)
            MyBase.OnCloseDocument(writer, document)
            ' iTextSharp ends the last page, running OnEndPage, before OnCloseDocument.
            ' totalPaginas therefore already holds the final count. A two-page letter shows
            ' "Página 1 de 2" and "Página 2 de 2".
            ColumnText.ShowTextAligned(modeloTotal, Element.ALIGN_LEFT, New Phrase(totalPaginas.ToString(), fonteRodape), 0, 0, 0)
            totalPaginas = writer.PageNumber
        End Sub
    End Class
End Class
