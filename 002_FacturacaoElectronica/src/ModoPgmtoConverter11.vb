' Converts payment-method data between a DataGridView, an XML string rooted at FormasdePagamento
' with one Forma element (Codigo, Nome, Valor) per method, a list of objects, and a string of
' Payment elements. The grid and single-value functions build that XML and keep only positive
' amounts; two of them also add the amounts into cash, bank and deferred totals. The text
' functions parse the same XML back, so the element names must match across all of these
' functions.
Imports Newtonsoft.Json
Imports System.Xml
Imports Torvalor

Public Class ModoPgmtoConverter11
    Public Property Designacao As String
    Public Property CodigoAGT As String
    Public Property Valor As Double


    ''' <summary>
    ''' Each row is read by position: column 0 is the code, column 1 the name and column 2 the
    ''' amount. Rows whose amount is not numeric or not above zero are left out, so an empty grid
    ''' returns only the root element.
    ''' </summary>
    Public Shared Function DE_GRID_PARA_XML(Tabela As DataGridView)

        Dim doc_das_formas As New XmlDocument
        doc_das_formas.LoadXml("<FormasdePagamento></FormasdePagamento>")

        For Each fp As DataGridViewRow In Tabela.Rows
            Dim Valor_da_Forma As Double = 0
            ' A blank or text cell, such as the grid's new-row line, stays at 0 and is skipped by
            ' the check below.
            If IsNumeric(fp.Cells(2).Value) Then Valor_da_Forma = fp.Cells(2).Value
            Dim Codigo_da_Forma As String = fp.Cells(0).Value
            Dim Nome_da_Forma As String = fp.Cells(1).Value

            If Valor_da_Forma > 0 Then
                Dim nn4 As XmlElement
                nn4 = doc_das_formas.CreateElement("Forma")
                ' Code and name are escaped because the string is parsed when assigned to
                ' InnerXml, and a raw & or < would make that assignment throw.
                Dim t = "<Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Nome_da_Forma) & "</Nome><Valor>" & Valor_da_Forma & "</Valor>"
                nn4.InnerXml = t
                doc_das_formas.DocumentElement.AppendChild(nn4)
            End If
        Next

        Return doc_das_formas.InnerXml


    End Function

    ''' <summary>
    ''' Builds the same XML as DE_GRID_PARA_XML and also sums the amounts by the account in column
    ''' 3.
    ''' </summary>
    Public Shared Function DE_GRID_PARA_XML_E_TOTAL(Tabela As DataGridView) As Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
        Dim doc_das_formas As New XmlDocument
        doc_das_formas.LoadXml("<FormasdePagamento></FormasdePagamento>")

        Dim Vvv = 0.0
        Dim Vb = 0.0
        Dim Vp = 0.0
        Dim V_total = 0.0

        For Each fp As DataGridViewRow In Tabela.Rows
            Dim Valor_da_Forma As Double = 0
            If IsNumeric(fp.Cells(2).Value) Then Valor_da_Forma = fp.Cells(2).Value
            Dim Codigo_da_Forma As String = fp.Cells(0).Value
            Dim Nome_da_Forma As String = fp.Cells(1).Value

            If Valor_da_Forma > 0 Then
                Dim nn4 As XmlElement
                nn4 = doc_das_formas.CreateElement("Forma")
                Dim t = "<Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Nome_da_Forma) & "</Nome><Valor>" & Valor_da_Forma & "</Valor>"
                nn4.InnerXml = t
                doc_das_formas.DocumentElement.AppendChild(nn4)

                ' The account is compared in upper case, so "caixa" counts as cash. Any other
                ' value, including an empty cell, goes to Valor_a_prazo. Example: rows of 100
                ' CAIXA, 50 banco and 30 with no account give 100, 50, 30 and a total of 180.
                Select Case UCase(fp.Cells(3).Value)
                    Case "CAIXA"
                        Vvv = Vvv + Valor_da_Forma
                    Case "BANCO"
                        Vb = Vb + Valor_da_Forma
                    Case Else
                        Vp = Vp + Valor_da_Forma
                End Select
                V_total = V_total + Valor_da_Forma
            End If
        Next

        Dim txt50 = doc_das_formas.InnerXml
        Dim TTT As New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
        TTT.Texto = txt50
        TTT.Valor_Caixa = Vvv
        TTT.Valor_Banco = Vb
        TTT.Valor_a_prazo = Vp
        TTT.Valor_Total = V_total

        Return TTT

    End Function

    ''' <summary>
    ''' Handles a single payment method. It builds the XML as one string instead of using an
    ''' XmlDocument.
    ''' </summary>
    Public Shared Function DE_NUMEROS_PARA_XML_E_TOTAIS(Nome_da_Forma50 As String, Codigo_da_Forma50 As String, Conta50 As String, Valor50 As Double) As Torvalor.JalviZa.FormaDePgmtDaFacturaresumo

        Dim txt50

        Dim Vvv = 0.0
        Dim Vb = 0.0
        Dim Vp = 0.0
        Dim V_total = 0.0

        ' A zero or negative amount returns Texto "Vazio" with every total at 0. That text is 5
        ' characters long, so the length check in the text functions treats it as having no
        ' payment methods.
        If (Valor50 > 0) Then
            txt50 = "<FormasdePagamento><Forma><Codigo>" & System.Security.SecurityElement.Escape(Codigo_da_Forma50) & "</Codigo><Nome>" & System.Security.SecurityElement.Escape(Nome_da_Forma50) & "</Nome><Valor>" & Valor50 & "</Valor></Forma></FormasdePagamento>"
            Select Case UCase(Conta50)
                Case "CAIXA"
                    Vvv = Valor50
                Case "BANCO"
                    Vb = Valor50
                Case Else
                    Vp = Valor50
            End Select

            Dim TTT As New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
            TTT.Texto = txt50
            TTT.Valor_Caixa = Vvv
            TTT.Valor_Banco = Vb
            TTT.Valor_a_prazo = Vp
            TTT.Valor_Total = Valor50
            Return TTT
        Else
            Dim TTT As New Torvalor.JalviZa.FormaDePgmtDaFacturaresumo
            TTT.Texto = "Vazio"
            TTT.Valor_Caixa = 0
            TTT.Valor_Banco = 0
            TTT.Valor_a_prazo = 0
            TTT.Valor_Total = 0
            Return TTT
        End If


    End Function

    Public Shared Function DE_TEXTO_PARA_LISTA(Forma_em_Texto0 As String) As List(Of Torvalor.JalviZa.ModoPgmtoConverter)


        Dim lista As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
        ' Strings of 14 characters or fewer are not parsed, and the result is an empty list. An
        ' empty root element is 39 characters long, so it is parsed and simply yields no nodes.
        If Forma_em_Texto0.Length > 14 Then
            Dim doc_das_formas As New XmlDocument
            doc_das_formas.LoadXml(Forma_em_Texto0)

            Dim nomeLista As XmlNodeList = doc_das_formas.SelectNodes("/FormasdePagamento/Forma")
            ''For cada nó do NomeLista ... O nó é um objeto que ja contém seu filho Nome e a filha Valor
            For Each no As XmlNode In nomeLista
                Dim fP As New Torvalor.JalviZa.ModoPgmtoConverter
                fP.CodigoAGT = no("Codigo").InnerText
                fP.Designacao = no("Nome").InnerText
                fP.Valor = no("Valor").InnerText

                lista.Add(fP)
            Next

        End If


        Return lista

    End Function

    ''' <summary>
    ''' Turns the stored XML into one Payment element per Forma, with no enclosing element, and
    ''' gives every payment the same formatted date. Short input returns an empty string.
    ''' </summary>
    Public Shared Function DE_TEXTO_JALNEVAN_PARA_TEXTO_XML_AGT(Forma_em_Texto0 As String, Data_do_Pagamento50 As Date)

        Dim lista As New List(Of Torvalor.JalviZa.ModoPgmtoConverter)
        Dim texto_formas_AGT = ""

        Dim Data_Formatada = Torvalor.Converter.FORMATAR_DATA_AAAA_MM_DD(Data_do_Pagamento50)

        If Forma_em_Texto0.Length > 14 Then
            Dim doc_das_formas As New XmlDocument
            doc_das_formas.LoadXml(Forma_em_Texto0)

            Dim nomeLista As XmlNodeList = doc_das_formas.SelectNodes("/FormasdePagamento/Forma")
            ''For cada nó do NomeLista ... O nó é um objeto que ja contém seu filho Nome e a filha Valor
            For Each no As XmlNode In nomeLista
                ' The amount text is passed through COLOCAR_NO_FORMATO_AGT before it is inserted,
                ' instead of being used as stored.
                Dim Val_Str_no = Torvalor.Converter.COLOCAR_NO_FORMATO_AGT(no("Valor").InnerText)
                Dim txt_da_S = "<Payment><PaymentMechanism>" & no("Codigo").InnerText & "</PaymentMechanism><PaymentAmount>" & Val_Str_no & "</PaymentAmount><PaymentDate>" & Data_Formatada & "</PaymentDate></Payment>"

                texto_formas_AGT = texto_formas_AGT + txt_da_S
            Next

        End If

        Return texto_formas_AGT

    End Function

End Class
