' Converts payment-method lists between grid rows, XML text and objects of this class. The writers
' build a FormasdePagamento root holding one Forma per method, each with Codigo, Nome and Valor
' children, and read grid columns 0 to 2 as code, name and amount. One writer also sorts amounts
' by the account in column 3 into cash, bank and deferred totals. DE_TEXTO_PARA_LISTA reads that
' same shape back. DE_TEXTO_PARA_LISTA_MULTIPLA instead reads Payment elements into the same three
' properties.
Imports System.Net.Mail
Imports System.Xml
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Xml.Serialization

''' <summary>
''' Each instance is one parsed payment line: CodigoAGT holds the code, Designacao the name or the
''' payment date, and Valor the amount.
''' </summary>
Public Class ModoPgmtoConverter
    Public Property Designacao As String
    Public Property CodigoAGT As String
    Public Property Valor As Double

    ''' <summary>
    ''' Returns the XML as a String through the untyped return. Rows whose amount cell is not
    ''' numeric or not above zero are left out, so a grid with no positive amounts gives just the
    ''' empty root element. Codigo and Nome are escaped, so characters such as &amp; or &lt; stay as
    ''' text inside their elements.
    ''' </summary>
    Public Shared Function DE_GRID_PARA_XML(Tabela As DataGridView)
        Dim DomInteiro As New XmlDocument
        DomInteiro.LoadXml("<FormasdePagamento></FormasdePagamento>")
        For Each Row As DataGridViewRow In Tabela.Rows
            Dim Valor As Double = 0
            If IsNumeric(Row.Cells(2).Value) Then
                Valor = Row.Cells(2).Value
            End If
            Dim Codigo As String = Row.Cells(0).Value
            Dim Forma As String = Row.Cells(1).Value

            If Valor > 0 Then
                Dim Element_Forma As XmlElement
                Element_Forma = DomInteiro.CreateElement("Forma")
                ' Valor is written with the current culture's decimal separator, the form the
                ' readers below expect.
                Dim Piramide_Forma As Object = "<Codigo>" & System.Security.SecurityElement.Escape(Codigo) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Forma) & "</Nome><Valor>" & Valor & "</Valor>"
                Element_Forma.InnerXml = Piramide_Forma
                DomInteiro.DocumentElement.AppendChild(Element_Forma)
            End If
        Next
        DE_GRID_PARA_XML = DomInteiro.InnerXml
    End Function
    ''' <summary>
    ''' Uses the same rows and the same filter as DE_GRID_PARA_XML, and adds a sum for each account.
    ''' For example, amounts 100 with CAIXA, 50 with banco and 30 with an empty account give
    ''' Valor_Caixa 100, Valor_Banco 50, Valor_a_prazo 30 and Valor_Total 180.
    ''' </summary>
    Public Shared Function DE_GRID_PARA_XML_E_TOTAL(Tabela As DataGridView) As FormaDePgmtDaFacturaresumo
        Dim ValorTotal As Double
        Dim Valor_Caixa As Double
        Dim Valor_Banco As Double
        Dim Valor_a_prazo As Double
        Dim DomInteiro As New XmlDocument
        DomInteiro.LoadXml("<FormasdePagamento></FormasdePagamento>")
        For Each Row As DataGridViewRow In Tabela.Rows
            Dim Valor As Double = 0
            If IsNumeric(Row.Cells(2).Value) Then
                Valor = Row.Cells(2).Value
            End If
            Dim Codigo As String = Row.Cells(0).Value
            Dim Forma As String = Row.Cells(1).Value

            If Valor > 0 Then
                Dim Element_Forma As XmlElement
                Element_Forma = DomInteiro.CreateElement("Forma")
                Dim Piramide_Forma As Object = "<Codigo>" & System.Security.SecurityElement.Escape(Codigo) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Forma) & "</Nome><Valor>" & Valor & "</Valor>"
                Element_Forma.InnerXml = Piramide_Forma
                DomInteiro.DocumentElement.AppendChild(Element_Forma)
                ' The account match ignores case. Any other text, empty included, goes to the
                ' deferred total, so each counted amount lands in exactly one bucket and the three
                ' buckets add up to the total.
                Select Case UCase(Row.Cells(3).Value)
                    Case "CAIXA"
                        Valor_Caixa += Valor
                    Case "BANCO"
                        Valor_Banco += Valor
                    Case Else
                        Valor_a_prazo += Valor
                End Select
                ValorTotal += Valor
            End If
        Next
        Dim RESULTADO As Object = DomInteiro.InnerXml

        Dim FormaDePgmtDaFacturaresumo1 = New FormaDePgmtDaFacturaresumo With {
            .Texto = RESULTADO,
            .Valor_Caixa = Valor_Caixa,
            .Valor_Banco = Valor_Banco,
            .Valor_a_prazo = Valor_a_prazo,
            .Valor_Total = ValorTotal
            }
        DE_GRID_PARA_XML_E_TOTAL = FormaDePgmtDaFacturaresumo1
    End Function
    ''' <summary>
    ''' Builds the same one-Forma document for a single method without a grid, so
    ''' DE_TEXTO_PARA_LISTA can read it back. The whole amount goes into the one bucket chosen by
    ''' Conta50. Unlike the grid writers, this keeps the amount even when it is zero or negative,
    ''' and Valor_Total is Valor50 itself.
    ''' </summary>
    Public Shared Function DE_NUMEROS_PARA_XML_E_TOTAIS(Nome_da_Forma50 As String, Codigo_da_Forma50 As String, Conta50 As String, Valor50 As Double) As FormaDePgmtDaFacturaresumo
        Dim RESULTADO As Object = "<FormasdePagamento><Forma><Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma50) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Nome_da_Forma50) & "</Nome><Valor>" & Valor50 & "</Valor></Forma></FormasdePagamento>"
        Dim Valor_Caixa, Valor_Banco, Valor_a_prazo As Double
        Dim contaAmanipular1 = UCase(Conta50)
        Select Case UCase(Conta50)
            Case "CAIXA"
                Valor_Caixa = Valor50
            Case "BANCO"
                Valor_Banco = Valor50
            Case Else
                Valor_a_prazo = Valor50
        End Select
        Dim FormaDePgmtDaFacturaresumo2 As New FormaDePgmtDaFacturaresumo With {
            .Texto = RESULTADO,
            .Valor_Caixa = Valor_Caixa,
            .Valor_Banco = Valor_Banco,
            .Valor_a_prazo = Valor_a_prazo,
            .Valor_Total = Valor50
        }


        DE_NUMEROS_PARA_XML_E_TOTAIS = FormaDePgmtDaFacturaresumo2
    End Function
    ''' <summary>
    ''' Text of 14 characters or fewer gives an empty list without parsing, and the text must not be
    ''' Nothing. Longer text must be well-formed XML or LoadXml throws. Each Forma needs Codigo,
    ''' Nome and Valor children, because reading InnerText on a missing child fails.
    ''' </summary>
    Public Shared Function DE_TEXTO_PARA_LISTA(Forma_em_Texto0 As String) As List(Of ModoPgmtoConverter)

        Dim RESULTADOS As New List(Of ModoPgmtoConverter)
        If Forma_em_Texto0.Length > 14 Then
            Dim DOM As New XmlDocument
            DOM.LoadXml(Forma_em_Texto0)
            Dim NoProcurado As XmlNodeList
            NoProcurado = DOM.SelectNodes("/FormasdePagamento/Forma")

            For Each elemento As XmlNode In NoProcurado
                Dim FORK As New ModoPgmtoConverter
                FORK.CodigoAGT = elemento("Codigo").InnerText
                FORK.Designacao = elemento("Nome").InnerText
                Dim eeVal = elemento("Valor").InnerText
                ' The amount may be written with a comma or a point; both read as the decimal
                ' separator whatever the current culture. For example, "12,5" and "12.5" read as 12.5.
                eeVal = eeVal.Replace(",", ".")
                FORK.Valor = Double.Parse(eeVal, Globalization.CultureInfo.InvariantCulture)
                RESULTADOS.Add(FORK)
            Next
        End If
        DE_TEXTO_PARA_LISTA = RESULTADOS
    End Function
    ''' <summary>
    ''' Blank or whitespace text gives an empty list. If the text does not load as one document, for
    ''' example because it holds several sibling Payment elements, it is wrapped in a Payments root
    ''' and loaded again; a second failure propagates. Payment elements are found at any depth.
    ''' </summary>
    Public Shared Function DE_TEXTO_PARA_LISTA_MULTIPLA(Forma_em_Texto0 As String) As List(Of ModoPgmtoConverter)

        Dim RESULTADOS As New List(Of ModoPgmtoConverter)
        If Forma_em_Texto0.Trim = "" Then Return RESULTADOS
        Dim Dom As New XmlDocument
        Try
            Dom.LoadXml(Forma_em_Texto0)
        Catch ex As Exception
            'Se chegarmos aqui é porque esta string tem varios nos
            'Voltamos a tentar carrega-la apos acrescentarmos a string tags Envolventes
            'Provavelmente tera, apenas um elemento, seja assim ou atirada
            Forma_em_Texto0 = "<Payments>" & Forma_em_Texto0 & "</Payments>"
            Dom.LoadXml(Forma_em_Texto0)
        End Try


        Dim NoProcurado As XmlNodeList
        NoProcurado = Dom.SelectNodes("//Payment")
        For Each elemento As XmlNode In NoProcurado
            Dim FORK As New ModoPgmtoConverter
            ' Missing children are tolerated: the property keeps Nothing or 0, and the line is
            ' still added to the list.
            If Not elemento("PaymentMechanism") Is Nothing Then
                FORK.CodigoAGT = elemento("PaymentMechanism").InnerText
            End If
            If Not elemento("PaymentDate") Is Nothing Then
                FORK.Designacao = elemento("PaymentDate").InnerText
            End If
            If Not elemento("PaymentAmount") Is Nothing Then
                Dim eeVal = elemento("PaymentAmount").InnerText
                eeVal = eeVal.Replace(",", ".")
                FORK.Valor = Double.Parse(eeVal, Globalization.CultureInfo.InvariantCulture)
            End If
            RESULTADOS.Add(FORK)
        Next
        DE_TEXTO_PARA_LISTA_MULTIPLA = RESULTADOS
    End Function
End Class
