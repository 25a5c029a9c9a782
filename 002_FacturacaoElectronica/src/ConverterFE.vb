' Builds electronic invoicing JSON by hand, concatenating strings instead of using a serializer.
' The full-file builder writes a header and then the documents array. Each document writes its own
' fields, then either its product lines or a payment receipt depending on document type, then
' totals and an optional withholding list. Most builders return a bare "key": value fragment with
' no enclosing braces and no trailing comma, so the caller adds the braces and the separating
' commas. Keeping that comma contract is what keeps the output valid JSON. Many text fields pass
' through EscaparJson, and numbers are written as quoted strings.
Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports Bunifu
Imports BunifuAnimatorNS
Imports System.Runtime.InteropServices
Imports Torvalor.JalviZa
Imports Torvalor
Imports Eldatix
Imports Newtonsoft.Json

Public Class ConverterFE


    '########### toda a conversao para formato JSON ###########

    Private Shared Function EscaparJson(valor As String) As String
        ' Null and empty input both give "", so callers can splice the result between quotes
        ' without a null check.
        If String.IsNullOrEmpty(valor) Then
            Return ""
        End If
        ' Backslashes are doubled first; otherwise the backslashes added for quotes and line
        ' breaks would be doubled too. vbCrLf is replaced before vbCr and vbLf so that a Windows
        ' line break becomes a single \n rather than two. For example, a"b becomes a\"b.
        Return valor.Replace("\", "\\").Replace("""", "\""").Replace(vbCrLf, "\n").Replace(vbCr, "\n").Replace(vbLf, "\n")
    End Function


    ''' <summary>
    ''' Produces the "withholdingTaxList" key with an array of objects, each holding type,
    ''' description and amount. The amount is written as a quoted string.
    ''' </summary>
    Public Shared Function DE_LISTA_DE_RETENCOES_PARA_JSON(ByVal listaImpostos As List(Of RetencoesNaFonteDoDocumento), PermiteListaVazia50 As Boolean) As String

        Dim res As New StringBuilder
        ' The key is written without surrounding braces because DE_DOCUMENTO_PARA_DOCUMENTO_JSON
        ' places this fragment inside its own document object.
        res.Append("""withholdingTaxList"": [")
        res.Append(vbCrLf)
        Dim febre As String

        If listaImpostos IsNot Nothing AndAlso listaImpostos.Count > 0 Then
            For i As Integer = 0 To listaImpostos.Count - 1
                Dim T1 = listaImpostos(i)

                res.Append("{")
                res.Append(vbCrLf)
                res.Append("""withholdingTaxType"":""" & EscaparJson(T1.withholdingTaxType) & """,")
                res.Append(vbCrLf)
                res.Append("""withholdingTaxDescription"":""" & EscaparJson(T1.withholdingTaxDescription) & """,")
                res.Append(vbCrLf)
                res.Append("""withholdingTaxAmount"":""" & EscaparJson(T1.withholdingTaxAmount) & """")
                res.Append(vbCrLf)
                res.Append("}")
                ' A comma goes after every entry except the last, so three entries get two
                ' separators and the array never ends with a dangling comma.
                If i < listaImpostos.Count - 1 Then
                    res.Append(",")
                    res.Append(vbCrLf)
                End If
            Next
        End If



        res.Append(vbCrLf)
        res.Append("]")
        febre = res.ToString

        ' With a null or empty list the result is the key with an empty array when
        ' PermiteListaVazia50 is True, and "" otherwise. The document builder tests for "" to
        ' decide whether to add this fragment and its leading comma at all.
        If PermiteListaVazia50 = False AndAlso (listaImpostos Is Nothing OrElse listaImpostos.Count = 0) Then febre = ""

        Return febre

    End Function
    '''''''''''''''''''''''''


    '########### toda a conversao para formato JSON ###########

    Public Shared Function DE_LISTA_DE_IMPOSTOS_PARA_JSON(ByVal listaImpostos As List(Of TaxaDoProduto)) As String
        Dim Betty As New StringBuilder
        Betty.Append("""taxes"": [")
        Betty.Append(vbCrLf)
        If listaImpostos IsNot Nothing AndAlso listaImpostos.Count > 0 Then
            For i1 As Integer = 0 To listaImpostos.Count - 1
                Dim Produto1 = listaImpostos(i1)
                Betty.Append("{")
                Betty.Append(vbCrLf)
                Betty.Append("""taxType"":""" & EscaparJson(Produto1.taxType_Codigo_Categoria_do_Imposto) & """,")
                Betty.Append(vbCrLf)
                Betty.Append("""taxCountryRegion"":""" & EscaparJson(Produto1.taxCountryRegion_Codigo_Pais_do_Imposto) & """,")
                Betty.Append(vbCrLf)
                Betty.Append("""taxCode"":""" & EscaparJson(Produto1.taxCode_Codigo_do_Imposto) & """,")
                Betty.Append(vbCrLf)
                Betty.Append("""taxPercentage"":""" & EscaparJson(Produto1.taxPercentage_Percentagem_do_Imposto) & """,")
                Betty.Append(vbCrLf)
                ' The else branch is taken when taxCode is "ISE" or taxType is "NS". For example,
                ' taxCode "ISE" with taxType "IVA" writes taxContribution followed by
                ' taxExemptionCode. In every other case taxContribution is the last field, so it
                ' carries no trailing comma.
                If Produto1.taxCode_Codigo_do_Imposto <> "ISE" And Produto1.taxType_Codigo_Categoria_do_Imposto <> "NS" Then
                    Betty.Append("""taxContribution"":""" & EscaparJson(Produto1.taxContribution_Valor_do_Imposto) & """")

                Else
                    Betty.Append("""taxContribution"":""" & EscaparJson(Produto1.taxContribution_Valor_do_Imposto) & """,")
                    Betty.Append("""taxExemptionCode"":""" & EscaparJson(Produto1.taxExemptionCod_Codigo_Motivo_de_Isencao) & """")

                End If
                Betty.Append(vbCrLf)
                Betty.Append("}")
                If i1 < listaImpostos.Count - 1 Then
                    Betty.Append(",")
                    Betty.Append(vbCrLf)
                End If
            Next
        End If
        Betty.Append(vbCrLf)
        Betty.Append("]")
        Return Betty.ToString

    End Function

    '''''''''''''''''''''''''''''''''

    Public Shared Function DE_LISTA_DE_FACTURAS_PARA_PAGAMENTOS_JSON(ByVal Lista_de_Factura_a_serem_pagas50 As List(Of FacturaParaRecebidoFE))
        '  gera uma string sem virgula no fim

        'validar deb o credit amount ????
        Dim test As String = "228000"
        ' Every source-document entry gets debitAmount from Towanda ("0") and creditAmount from
        ' test ("228000"). The amounts are not read from the invoice objects.
        Dim Towanda As String = "0"


        Dim Jeniffer As Object = ""
        Dim Jennifer9 As Object
        Dim Lista As New List(Of FacturaParaRecebidoFE)
        ' Lista refers to the caller's list; the new list created on the line above is discarded.
        Lista = Lista_de_Factura_a_serem_pagas50
        Dim contador As Integer = 0
        Jeniffer = Jeniffer & """sourceDocuments"": ["
        For Each Elemento2 As FacturaParaRecebidoFE In Lista
            Dim virgula As String = ""
            ' A comma and line break are prefixed to every entry after the first, so the list ends
            ' without a trailing comma.
            If contador = 0 Then
                virgula = ""
            Else
                virgula = "," & vbCrLf
            End If

            ' lineNo is one-based: the first invoice gets "1" and the third gets "3".
            Dim contador1 As Integer = Int(contador) + 1
            Dim documentDate As String = Converter.FORMATAR_DATA_AAAA_MM_DD(Elemento2.documentDate)
            Dim cabecalho1 = "{" & vbCrLf
            Dim lineNo1 = """lineNo"": " & """" & contador1 & """," & vbCrLf
            Dim sourceDocumentID = """sourceDocumentID"": {" & vbCrLf '  ENTRE O VARIOS {
            ' originatingON is inserted without EscaparJson, so it must already be free of quotes
            ' and backslashes.
            Dim originatingON = """originatingON"": " & """" & Elemento2.originatingON & """," & vbCrLf
            Dim documentDate1 = """documentDate"": " & """" & documentDate & """" & vbCrLf
            Dim sourceDocumentIDfecho = "}," & vbCrLf
            Dim debitAmount = """debitAmount"": " & """" & Towanda & """," & vbCrLf
            Dim creditAmount = """creditAmount"": " & """" & test & """" & vbCrLf
            Dim fecho = "}"
            Dim LinhaDoProduto1 As String = cabecalho1 + lineNo1 + sourceDocumentID + originatingON + documentDate1 + sourceDocumentIDfecho + debitAmount + creditAmount + fecho

            Dim testID As String = virgula & LinhaDoProduto1 ' estamos montar a linha do id do DOC de origem

            Jeniffer = Jeniffer & testID
            contador = Int(contador) + 1
        Next


        ' The array is closed and then wrapped in paymentReceipt braces. An empty list therefore
        ' still yields a paymentReceipt holding an empty sourceDocuments array.
        Jeniffer = Jeniffer & vbCrLf & "]" & vbCrLf '  ENTRE O VARIOS  ]  chaves de <pagamento.Recebido> 

        Dim paymentReceiptCabecalho As String = """paymentReceipt"": {" & vbCrLf ' ENTRE O VARIOS  { 
        Dim paymentReceiptFecho As String = vbCrLf & "}"

        Jennifer9 = paymentReceiptCabecalho & Jeniffer & paymentReceiptFecho
        Return Jennifer9

    End Function


    '''''''''''''''''''''''''''''''''

    '########### toda a conversao para formato JSON ###########

    Public Shared Function DE_LISTA_DE_PRODUTOS_PARA_JSON(ByVal Lista_de_Produtos50 As List(Of LinhaDoDocumentoFE), IdTipoDoc50 As String, DocDeOrigem_se_For_NC50 As DocumentoDeOrigemDeUmProduto)
        ' gera uma string sem virgula no fim
        ' NOTA SE FOR  UMA NC TEM DE TER A INFO DO DUCUMENTO DE DIV=RIGEM rectificativo; ir enviado por aqui detro para serem inseridos .
        Dim Susan As Object = ""
        Dim Janet As Object
        Dim Lista As New List(Of LinhaDoDocumentoFE)
        Lista = Lista_de_Produtos50
        Dim contador As Integer = 0

        For Each Elemento2 As LinhaDoDocumentoFE In Lista
            ' The counter is incremented before use, so lineNumber starts at "1", and contador = 1
            ' identifies the first line, which gets no leading comma.
            contador = contador + 1
            Dim contadorTOSTR As String = contador
            Dim virgula As String = ""
            If contador = 1 Then
                virgula = ""
            Else
                virgula = "," & vbCrLf
            End If
            ' The numeric fields are turned into strings by implicit conversion and written
            ' quoted.
            Dim quantidadeTOSTR As String = Elemento2.quantity ' tem de ser STRING BIG DECIMAL
            Dim unitPriceTOSTR As String = Elemento2.unitPrice ' PODE DAR ERRO !!!!!!!!!! 
            Dim unitPriceBaseTOSTR As String = Elemento2.unitPriceBase ' PODE DAR ERRO !!!!!!!!!! 
            Dim debitAmountTOSTR As String = Elemento2.debitAmount ' PODE DAR ERRO !!!!!!!!!! 
            Dim creditAmountTOSTR As String = Elemento2.creditAmount
            Dim settlementAmountTOSTR As String = Elemento2.Desconto

            ' MONTAR AS linhas do JSON #############
            Dim header As String = "{" & vbCrLf
            Dim lineNumber As String = """lineNumber"": " & """" & contadorTOSTR & """," & vbCrLf
            Dim productCode As String = """productCode"": " & """" & EscaparJson(Elemento2.productCode) & """," & vbCrLf
            Dim productDescription As String = """productDescription"": " & """" & EscaparJson(Elemento2.productDescription) & """," & vbCrLf
            Dim quantity As String = """quantity"": " & """" & quantidadeTOSTR & """," & vbCrLf
            Dim unitOfMeasure As String = """unitOfMeasure"":" & """" & EscaparJson(Elemento2.unitOfMeasure) & """," & vbCrLf
            Dim unitPrice As String = """unitPrice"":" & """" & unitPriceTOSTR & """," & vbCrLf
            Dim unitPriceBase As String = """unitPriceBase"":" & """" & unitPriceBaseTOSTR & """," & vbCrLf
            Dim corpo1 As String = header & lineNumber & productCode & productDescription & quantity & unitOfMeasure & unitPrice & unitPriceBase
            ' esta linha deve falat pois exite excepção abaixo 
            Dim codigo18 As String = ""

            ' Each line carries exactly one of creditAmount (all other types) or debitAmount
            ' ("NC").
            If IdTipoDoc50 <> "NC" Then  ' se nao for uma NC
                codigo18 = """creditAmount"": " & """" & creditAmountTOSTR & """," & vbCrLf ' credit amount
            Else

                codigo18 = """debitAmount"": " & """" & debitAmountTOSTR & """," & vbCrLf 'deb  Amount


            End If
            Dim referenceInfo As String = ""
            If IdTipoDoc50 = "NC" Then

                ' Every line of a credit note points to the same origin document and the same
                ' referenceItemLineNo, because both come from the single DocDeOrigem_se_For_NC50
                ' object rather than from the line.
                Dim codigoReferencia As String = DocDeOrigem_se_For_NC50.CodigoDocumentoAGT  'ATSIRE01ND/8
                Dim reason As String = "Rectificação"
                Dim referenceItemLineNo As String = DocDeOrigem_se_For_NC50.NumeroOrdemDoproduto ' não sei dos produtos  tem de ser em INT  

                Dim referenceInfoCabecalho As String = """referenceInfo"": {" & vbCrLf
                Dim referenceCodigo = """reference"": " & """" & codigoReferencia & """," & vbCrLf
                Dim reasonCodigo = """reason"": " & """" & reason & """," & vbCrLf
                Dim referenceItemLineNoCodigo = """referenceItemLineNo"": " & """" & referenceItemLineNo & """" & vbCrLf
                ' referenceInfo closes with "}," because withholdingTaxList always follows it.
                Dim referenceInfoFecho = "}," & vbCrLf

                referenceInfo = referenceInfoCabecalho + referenceCodigo + reasonCodigo + referenceItemLineNoCodigo + referenceInfoFecho
            Else
                referenceInfo = ""
            End If


            ' taxesNSON is inserted verbatim as an already formed key/value fragment, so it must
            ' carry no trailing comma of its own; the comma here separates it from
            ' settlementAmount.
            Dim withholdingTaxList As String = Elemento2.taxesNSON & "," & vbCrLf
            ' settlementAmount, taken from Desconto, is the last field of the line object and so
            ' has no trailing comma.
            Dim settlementAmount As String = """settlementAmount"": " & """" & settlementAmountTOSTR & """" & vbCrLf
            Dim fecho1 As String = "}"

            Dim LinhaDoProduto1 As String = corpo1 & codigo18 & referenceInfo & withholdingTaxList & settlementAmount & fecho1
            Dim LinhaDoProduto2 As String = virgula & LinhaDoProduto1 ' estamos montar a linha do produto
            Susan = Susan & LinhaDoProduto2 ' estamos juntar as linha de produtos ainda sem a  keys da leste e os fechos <linhas>  </lines

        Next
        ' # 

        Dim linesZeroCabecalho As String = """lines"": ["
        ' There is no line break before the first line object, and an empty list produces "lines":
        ' [ followed by a line break and ].
        Dim leitesFecho As String = vbCrLf & "]"

        Janet = linesZeroCabecalho & Susan & leitesFecho
        Return Janet

    End Function
    '################################

    Public Shared Function DE_VALORES_PARA_TOTAL_DO_DOCUMENTO_JSON1(TotalImposto50 As Double, TotalSemImposto50 As Double)

        ' The Double-to-String conversion uses the invariant culture, so 1234.5 is always written
        ' as "1234.5".
        Dim taxPayableTOSTR2 As String = TotalImposto50.ToString(System.Globalization.CultureInfo.InvariantCulture)
        Dim netTotalTOSTR2 As String = TotalSemImposto50.ToString(System.Globalization.CultureInfo.InvariantCulture)
        ' grossTotal is always derived as net plus tax here, never taken from the document object,
        ' so the three totals stay consistent with each other.
        Dim soma As Double = TotalSemImposto50 + TotalImposto50
        Dim grossTotalTOSTR2 As String = soma.ToString(System.Globalization.CultureInfo.InvariantCulture) 'GrossTOTAL_VALOR
        Dim jjj As Object = ""

        Dim cabecalho1 As String = """documentTotals"": {" & vbCrLf
        Dim taxPayable As String = """taxPayable"": " & """" & taxPayableTOSTR2 & """," & vbCrLf
        Dim netTotal As String = """netTotal"": " & """" & netTotalTOSTR2 & """," & vbCrLf
        Dim grossTotal As String = """grossTotal"": " & """" & grossTotalTOSTR2 & """" & vbCrLf
        Dim fecho1 As String = "}"

        jjj = cabecalho1 & taxPayable & netTotal & grossTotal & fecho1
        Dim Qqueremos As String = jjj.ToString
        Return Qqueremos

    End Function

    '################################

    Public Shared Function DE_DOCUMENTO_PARA_DOCUMENTO_JSON(UmDocumento50 As Documento, PermitirListaVazia50 As Boolean)

        Dim Doc1 As New Documento
        ' Doc1 is the caller's object; the new Documento created on the line above is discarded.
        Doc1 = UmDocumento50
        Dim documentDateTOSTR1 As String = Converter.FORMATAR_DATA_AAAA_MM_DD(Doc1.documentDate)
        ' MONTAR AS linhas do JSON #########
        Dim manaura As String = ""
        Dim melanie As String = ""

        Dim cabecalho1 = "{" & vbCrLf
        Dim documentNo = """documentNo"": " & """" & EscaparJson(Doc1.documentNo) & """," & vbCrLf
        Dim documentStatus = """documentStatus"": " & """" & EscaparJson(Doc1.documentStatus) & """," & vbCrLf
        Dim jwsDocumentSignature = """jwsDocumentSignature"": " & """" & EscaparJson(Doc1.jwsDocumentSignature) & """," & vbCrLf
        Dim documentDate = """documentDate"": " & """" & documentDateTOSTR1 & """," & vbCrLf
        Dim documentType = """documentType"":" & """" & EscaparJson(Doc1.documentType) & """," & vbCrLf
        Dim eacCode = """eacCode"":" & """" & EscaparJson(Doc1.eacCode) & """," & vbCrLf
        ' systemEntryDateFormatadaJa is used as already formatted, and unlike most of the
        ' neighbouring text fields it is not escaped.
        Dim systemEntryDate = """systemEntryDate"":" & """" & Doc1.systemEntryDateFormatadaJa & """," & vbCrLf
        Dim customerTaxID = """customerTaxID"": " & """" & EscaparJson(Doc1.customerTaxID) & """," & vbCrLf
        Dim customerCountry = """customerCountry"": " & """" & EscaparJson(Doc1.customerCountry) & """," & vbCrLf
        ' companyName ends with a comma because the body fragment chosen below is appended
        ' directly after it.
        Dim companyName = """companyName"": " & """" & EscaparJson(Doc1.companyName) & """," & vbCrLf
        manaura = cabecalho1 + documentNo + documentStatus + jwsDocumentSignature + documentDate + documentType + eacCode + systemEntryDate
        melanie = customerTaxID + customerCountry + companyName
        Dim candene As String = manaura + melanie
        '################################ lista de produtos 
        Dim convo As New List(Of LinhaDoDocumentoFE)
        convo = Doc1.lines
        Dim mesaquerida As New List(Of FacturaParaRecebidoFE)
        mesaquerida = Doc1.sourceDocuments

        Dim claraqueridaLUA As New List(Of RetencoesNaFonteDoDocumento)
        claraqueridaLUA = Doc1.withholdingTaxList


        Dim TESTE66 As Object = ""
        Dim ronaldoAguiar As Object
        Dim ricardoOliveira As Object
        Dim cristianoRonaldo As Object


        ' Types "AR", "RC" and "RG" are serialized as payment receipts from sourceDocuments; every
        ' other type, for example "FT" or "NC", is serialized as product lines. Only one of the
        ' two appears in a document.
        If (Doc1.documentType <> "AR" And Doc1.documentType <> "RC" And Doc1.documentType <> "RG") Then


            Dim ronaldo As Object = DE_LISTA_DE_PRODUTOS_PARA_JSON(convo, Doc1.documentType, Doc1.DocumentoDeOrigem)
            TESTE66 = ronaldo
        Else
            ' The payment-receipt branch passes only the source document list, so
            ' DocumentoDeOrigem and lines are ignored for these types.
            Dim ricardoLegalizado = DE_LISTA_DE_FACTURAS_PARA_PAGAMENTOS_JSON(mesaquerida)

            TESTE66 = ricardoLegalizado
        End If
        ronaldoAguiar = DE_VALORES_PARA_TOTAL_DO_DOCUMENTO_JSON1(Doc1.taxPayable, Doc1.netTotal)

        ricardoOliveira = DE_LISTA_DE_RETENCOES_PARA_JSON(claraqueridaLUA, PermitirListaVazia50)

        Dim fecho1 As String = "}"

        ' The comma before documentTotals is always written. The comma before the withholding list
        ' is written only when that fragment is non-empty, which keeps the object valid when
        ' DE_LISTA_DE_RETENCOES_PARA_JSON returns "".
        cristianoRonaldo = candene & TESTE66 & "," & vbCrLf & ronaldoAguiar & If(String.IsNullOrEmpty(CStr(ricardoOliveira)), "", "," & vbCrLf & ricardoOliveira) & fecho1
        Return cristianoRonaldo
    End Function

    ''' <summary>
    ''' Wraps each document in the "documents" array, separated by commas, and passes
    ''' PermitirListaVazia50 through to every document. Despite its name, Lista_de_Produtos50 holds
    ''' documents.
    ''' </summary>
    Public Shared Function DE_LISTA_DE_DOCUMENTOS_PARA__LISTA_DE_DOCUMENTOS_JSON(Lista_de_Produtos50 As List(Of Documento), PermitirListaVazia50 As Boolean)
        Dim Susan As Object = ""
        Dim Janet As Object
        Dim Lista As New List(Of Documento)
        Lista = Lista_de_Produtos50
        Dim contador As Integer = 0
        Susan = Susan & """documents"": ["
        Susan = Susan & vbCrLf
        For Each Elemento2 As Documento In Lista
            'cabecalho do documento
            Dim virgula As String = ""
            If contador = 0 Then
                virgula = ""
            Else
                virgula = "," & vbCrLf
            End If
            Dim cabecalho1 As Object = DE_DOCUMENTO_PARA_DOCUMENTO_JSON(Elemento2, PermitirListaVazia50)  'chamar documentos
            Susan = Susan & virgula & cabecalho1
            contador = Int(contador) + 1
        Next
        ' An empty list yields "documents": [ followed by a line break and ]. Since this array is
        ' the last member of the full file, nothing follows it.
        Susan = Susan & vbCrLf & "]" & vbCrLf
        Janet = Susan
        Return Janet
    End Function

    '################################
    '################################

    Shared Function CRIAR_UM_FICHEIRO(VesaoAPI50a As String, UUId50 As String, Nif50 As String, DataUniversal50 As String,
     ListaDeDOCs50 As List(Of Documento)) As Ficheiro
        Dim A1 As New Ficheiro

        A1.VersaoDaAPI = VesaoAPI50a
        A1.CodigoUUIdDaSolicitacao = UUId50
        A1.Contribuinte = Nif50
        A1.DataDaSolicitacaoFormatoUniversal = DataUniversal50

        A1.productId = ""
        A1.VersaoDoSoftware = ""
        A1.softwareValidationNumber = ""

        A1.AssinaturaRsaDoSoftware = ""  ' será a nossa ASSINATURA  RSA ASSIMETRIO
        A1.QuantidadeDeDocumentos = If(ListaDeDOCs50 Is Nothing, 0, ListaDeDOCs50.Count)


        ' The caller's list is stored as is, so later changes to that list show up in the Ficheiro
        ' while QuantidadeDeDocumentos keeps the count taken above.
        A1.Lista_de_Documentos = ListaDeDOCs50

        Return A1

    End Function


    ''' <summary>
    ''' Builds the complete submission object: the header fields, softwareInfo, numberOfEntries and
    ''' then the documents array. Lista_de_Documentos50 must not be null, because its Count is read
    ''' directly.
    ''' </summary>
    Public Shared Function DE_LISTA_DE_DOCUMENTOS_PARA_FICHEIRO_COMPLETO_JSON1(ByVal VesaoAPI50a As String, ByVal UUId50 As String, ByVal NifDaEmpresa50 As String, ByVal DataUniversal50 As String,
                                                                              ByVal NomeSoftware50 As String, ByVal CertificadoSoftware50 As String, ByVal Versao50 As String, ByVal AssinaturaSoftware50 As String,
                                                                              ByVal Lista_de_Documentos50 As List(Of Documento), PermitirListaVazia50 As Boolean)
        Dim lisi As New List(Of Documento)
        lisi = Lista_de_Documentos50
        ' numberOfEntries is the number of documents, written as a quoted string: two documents
        ' give "2".
        Dim quantosDocs As Integer = lisi.Count

        'CABECALHO vvvvvvvvvvvvvvvvvvvvvv
        Dim schemaVersion = """schemaVersion"": " & """" & VesaoAPI50a & """," & vbCrLf
        Dim submissionUUID = """submissionUUID"": " & """" & UUId50 & """," & vbCrLf
        Dim taxRegistrationNumber = """taxRegistrationNumber"": " & """" & NifDaEmpresa50 & """," & vbCrLf
        Dim submissionTimeStamp = """submissionTimeStamp"": " & """" & DataUniversal50 & """," & vbCrLf
        ' softwareInfo nests softwareInfoDetail (productId, productVersion,
        ' softwareValidationNumber) and then jwsSoftwareSignature. fecho4 closes the inner object
        ' and fecho5 the outer one.
        Dim softwareInfo = """softwareInfo"": {" & vbCrLf
        Dim softwareInfoDetail = """softwareInfoDetail"": {" & vbCrLf
        Dim productId = """productId"":" & """" & NomeSoftware50 & """," & vbCrLf
        Dim productVersion = """productVersion"": " & """" & Versao50 & """," & vbCrLf
        Dim softwareValidationNumber = """softwareValidationNumber"": " & """" & CertificadoSoftware50 & """" & vbCrLf
        Dim fecho4 = "}," & vbCrLf

        Dim jwsSoftwareSignature = """jwsSoftwareSignature"": " & """" & AssinaturaSoftware50 & """" & vbCrLf
        Dim fecho5 = "}," & vbCrLf
        ' numberOfEntries keeps its trailing comma because the documents fragment is appended
        ' directly after it.
        Dim numberOfEntries = """numberOfEntries"": " & """" & quantosDocs & """," & vbCrLf
        Dim Hum As String = DE_LISTA_DE_DOCUMENTOS_PARA__LISTA_DE_DOCUMENTOS_JSON(Lista_de_Documentos50, PermitirListaVazia50)

        Dim cabecalho1 As String = schemaVersion & submissionUUID & taxRegistrationNumber & submissionTimeStamp
        Dim cabecalho2 As String = softwareInfo & softwareInfoDetail & productId & productVersion & softwareValidationNumber & fecho4 & jwsSoftwareSignature & fecho5 & numberOfEntries
        Dim cabecaFull As String = cabecalho1 & cabecalho2
        ' ^^^^^^^^^^^^^^^^^^^^^^^^  cabecalho

        Dim DOCS As String = cabecaFull & Hum

        Dim FozOrla As Object
        Dim inicio As String = "{" & vbCrLf
        Dim fim As String = "}"
        ' Only the outermost braces are added here; everything inside is the header followed by
        ' the documents fragment.
        FozOrla = inicio + DOCS + fim

        '\\\\\\\\\\\\\\\\\\\\    Acabei o Cabeçalho e a lista de documentos e produtos
        '################################

        Return FozOrla

    End Function

    '################################
    Public Shared Function CRIAR_SO_CABECALHO()
        Dim ficheiroConsultado As New FicheiroAGT

        '     CABECALHO vvvvvvvvvvvvvvvvvvvvvv
        Dim schemaVersion = """schemaVersion"": " & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf
        Dim submissionUUID = """submissionUUID"": " & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf
        Dim taxRegistrationNumber = """taxRegistrationNumber"": " & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf
        Dim submissionTimeStamp = """submissionTimeStamp"": " & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf
        Dim softwareInfo = """softwareInfo"": {" & vbCrLf
        Dim softwareInfoDetail = """softwareInfoDetail"": {" & vbCrLf
        Dim productId = """productId"":" & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf
        Dim productVersion = """productVersion"": " & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf
        Dim softwareValidationNumber = """softwareValidationNumber"": " & """" & ficheiroConsultado.schemaVersion & """" & vbCrLf
        ' Two statements share this line. fecho4 closes softwareInfoDetail before
        ' jwsSoftwareSignature is written inside softwareInfo.
        Dim fecho4 = "}," & vbCrLf : Dim jwsSoftwareSignature = """jwsSoftwareSignature"": " & """" & ficheiroConsultado.schemaVersion & """" & vbCrLf
        Dim fecho5 = "}," & vbCrLf
        Dim numberOfEntries = """numberOfEntries"": " & """" & ficheiroConsultado.schemaVersion & """," & vbCrLf

        Dim cabecalho1 As String = schemaVersion + submissionUUID + taxRegistrationNumber + submissionTimeStamp
        Dim cabecalho2 As String = softwareInfo + softwareInfoDetail + productId + productVersion + softwareValidationNumber + fecho4 + jwsSoftwareSignature + fecho5 + numberOfEntries
        Dim cabecaFull As String = cabecalho1 & cabecalho2
        ' ^^^^^^^^^^^^^^^^^^^^^^^^
        ' ####################### lista de DOCS 

        Dim SyranoDocs As String = """documents"": [" & vbCrLf
        ' Unlike the full-file builder, this close bracket is followed by a line break and the
        ' placeholder document object ends with one, so the text layout differs even though the
        ' structure matches.
        Dim Anna As String = "]" & vbCrLf
        ' ####################### 2 DOCUMENTO  
        '  MESMO TAMANHO ############################################

        Dim docComeco = "{" & vbCrLf
        Dim completeTAMANHO = """Torvalor"": " & """" & ficheiroConsultado.schemaVersion & """" & vbCrLf
        Dim docFIM = "}"
        Dim docsComecho As String = docComeco & completeTAMANHO & docFIM & vbCrLf
        Dim bigHum As String = SyranoDocs & docsComecho & Anna

        Dim FozOrla As Object
        Dim inicio As String = "{" & vbCrLf
        Dim fim As String = "}"
        Dim cabeco As String = cabecaFull & bigHum
        ' The result is a String returned as Object, because the function declares no return type.
        FozOrla = inicio & cabeco & fim
        '\\\\\\\\\\\\\\\\\\\\    Acabei o Cabeçalho e a lista de documentos e produtos
        '################################
        Return FozOrla
    End Function

End Class
