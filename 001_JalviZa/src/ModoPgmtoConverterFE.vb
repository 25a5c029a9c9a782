' Converts payment-method entries between a grid, a small XML text and lists of objects, and from
' that XML into Payment fragments. Grid rows, or a single set of values, become a
' FormasdePagamento root holding one Forma element (Codigo, Nome, Valor) per entry, optionally
' with totals split into cash, bank and deferred amounts by an account value. The stored XML text
' is later parsed back into instances of this class, or into Payment elements that all carry one
' given date. Entries whose amount is zero or less never reach the XML.
Imports Torvalor

''' <summary>
''' Each instance holds one entry read back from the XML, while the shared functions do the
''' conversions.
''' </summary>
Public Class ModoPgmtoConverterFE
    Public Property Designacao As String
    Public Property CodigoAGT As String
    Public Property Valor As Double

    ''' <summary>
    ''' No return type is declared, so the XML string comes back as Object. It reads column 0 as the
    ''' code, column 1 as the name and column 2 as the amount. A blank or non-numeric amount counts
    ''' as 0, so that row is skipped, as is the grid's empty new row.
    ''' </summary>
    Public Shared Function DE_GRID_PARA_XML(Tabela As DataGridView)
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.LoadXml("<FormasdePagamento></FormasdePagamento>")

        For Each linha As DataGridViewRow In Tabela.Rows
            Dim Valor50 As Double = 0
            If IsNumeric(linha.Cells(2).Value) = True Then
                Valor50 = CDbl(linha.Cells(2).Value)
            End If
            Dim Codigo_da_Forma50 As String = CStr(linha.Cells(0).Value)
            Dim Descricao50 As String = CStr(linha.Cells(1).Value)
            If Valor50 > 0 Then
                Dim XN As Xml.XmlElement = xmlDoc.CreateElement("Forma")
                ' Code and name are escaped, but the amount is joined as text using the current
                ' culture, so 1500.5 may be written as 1500,5. The parsing functions read it back
                ' the same way.
                XN.InnerXml = "<Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma50) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Descricao50) & "</Nome><Valor>" & Valor50 & "</Valor>"
                xmlDoc.DocumentElement.AppendChild(XN)
            End If
        Next

        Return xmlDoc.InnerXml
    End Function

    Public Shared Function DE_GRID_PARA_XML_E_TOTAL(Tabela As DataGridView) As Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.LoadXml("<FormasdePagamento></FormasdePagamento>")

        Dim Total_caixa As Double
        Dim Total_Banco As Double
        Dim Total_aprazo As Double
        Dim Total_Conta As Double

        For Each linha As DataGridViewRow In Tabela.Rows
            Dim Valor50 As Double = 0
            If IsNumeric(linha.Cells(2).Value) = True Then
                Valor50 = CDbl(linha.Cells(2).Value)
            End If
            Dim Codigo_da_Forma50 As String = CStr(linha.Cells(0).Value)
            Dim Descricao50 As String = CStr(linha.Cells(1).Value)
            If Valor50 > 0 Then
                Dim XN As Xml.XmlElement = xmlDoc.CreateElement("Forma")
                XN.InnerXml = "<Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma50) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Descricao50) & "</Nome><Valor>" & Valor50 & "</Valor>"
                xmlDoc.DocumentElement.AppendChild(XN)

                ' Column 3 chooses the bucket, ignoring case. Any value other than CAIXA or BANCO,
                ' including an empty one, counts as deferred. For rows 100 CAIXA, 50 banco and 30
                ' with no account, the totals are cash 100, bank 50, deferred 30 and total 180.
                Select Case CStr(UCase(linha.Cells(3).Value))
                    Case "CAIXA"
                        Total_caixa += Valor50
                    Case "BANCO"
                        Total_Banco += Valor50
                    Case Else
                        Total_aprazo += Valor50
                End Select
                Total_Conta += Valor50
            End If
        Next

        Dim EDF As New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
        EDF.Texto = xmlDoc.InnerXml
        EDF.Valor_Caixa = Total_caixa
        EDF.Valor_Banco = Total_Banco
        EDF.Valor_a_prazo = Total_aprazo
        EDF.Valor_Total = Total_Conta

        Return EDF
    End Function

    ''' <summary>
    ''' Single-entry form of the previous function, using the same XML layout and bucket rule, with
    ''' the total equal to the amount itself.
    ''' </summary>
    Public Shared Function DE_NUMEROS_PARA_XML_E_TOTAIS(ByVal Nome_da_Forma50 As String, ByVal Codigo_da_Forma50 As String, ByVal Conta50 As String, ByVal Valor50 As Double) As Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
        If Valor50 > 0 Then
            Dim Formas As Object =
                "<FormasdePagamento><Forma><Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma50) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Nome_da_Forma50) & "</Nome><Valor>" & Valor50 & "</Valor></Forma></FormasdePagamento>"

            Dim Total_caixa As Double
            Dim Total_Banco As Double
            Dim Total_aprazo As Double
            Select Case UCase(Conta50)
                Case "CAIXA"
                    Total_caixa = Valor50
                Case "BANCO"
                    Total_Banco = Valor50
                Case Else
                    Total_aprazo = Valor50
            End Select

            Dim EDF As New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
            EDF.Texto = Formas
            EDF.Valor_Caixa = Total_caixa
            EDF.Valor_Banco = Total_Banco
            EDF.Valor_a_prazo = Total_aprazo
            EDF.Valor_Total = Valor50

            Return EDF
        Else
            Dim EDF2 As New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
            EDF2.Texto = "Vazio"
            EDF2.Valor_Caixa = 0
            EDF2.Valor_Banco = 0
            EDF2.Valor_a_prazo = 0
            EDF2.Valor_Total = 0
            Return EDF2
        End If


    End Function

    Public Shared Function DE_TEXTO_PARA_LISTA(Forma_em_Texto0 As String) As List(Of ModoPgmtoConverterFE)
        Dim Sta = New List(Of ModoPgmtoConverterFE)
        ' Text of 14 characters or fewer, such as "Vazio" or an empty string, is not parsed and
        ' gives an empty list. A Nothing argument throws here.
        If Forma_em_Texto0.Length > 14 Then
            Dim xmlDoc As New Xml.XmlDocument
            xmlDoc.LoadXml(Forma_em_Texto0)
            Dim XNL As Xml.XmlNodeList = xmlDoc.SelectNodes("/FormasdePagamento/Forma")
            For Each xn As Xml.XmlNode In XNL
                Dim NovaFormadePGMTO = New ModoPgmtoConverterFE
                With NovaFormadePGMTO
                    ' If a Forma lacks a Codigo, Nome or Valor child, the indexer returns Nothing
                    ' and the read throws.
                    .CodigoAGT = xn("Codigo").InnerText
                    .Designacao = xn("Nome").InnerText
                    ' The Valor text is converted implicitly to Double using the current culture,
                    ' matching how it was written.
                    .Valor = xn("Valor").InnerText
                End With

                Sta.Add(NovaFormadePGMTO)
            Next
        End If

        Return Sta
    End Function
    ''' <summary>
    ''' Returns Object holding the concatenated Payment elements with no enclosing root. The date is
    ''' formatted once and repeated in every element.
    ''' </summary>
    Public Shared Function DE_TEXTO_JALNEVAN_PARA_TEXTO_XML_AGT(ByVal Forma_em_Texto0 As String, Data_do_Pagamento50 As Date)
        Dim Sta = New List(Of ModoPgmtoConverterFE)

        Dim SFO As Object = ""
        Dim Data_da_FT As String = Converter.FORMATAR_DATA_AAAA_MM_DD(Data_do_Pagamento50)
        If Forma_em_Texto0.Length > 14 Then
            Dim xmlDoc As New Xml.XmlDocument
            xmlDoc.LoadXml(Forma_em_Texto0)
            Dim XNL As Xml.XmlNodeList = xmlDoc.SelectNodes("/FormasdePagamento/Forma")
            For Each xn As Xml.XmlNode In XNL
                Dim Modo As String = xn("Codigo").InnerText
                Dim Valor As String = Converter.COLOCAR_NO_FORMATO_AGT(CDbl(xn("Valor").InnerText))

                Dim Texto As Object =
                "<Payment>" &
                "<PaymentMechanism>" & Modo & "</PaymentMechanism>" &
                "<PaymentAmount>" & Valor & "</PaymentAmount>" &
                "<PaymentDate>" & Data_da_FT & "</PaymentDate>" &
                "</Payment>"
                ' The result starts empty, so input with no Forma elements, or short input, gives
                ' an empty string.
                SFO = SFO & Texto
            Next
        End If

        Return SFO
    End Function


End Class
