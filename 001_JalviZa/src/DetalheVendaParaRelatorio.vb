''' <summary>
''' Holds report data for sale lines and builds the pre-signature of a sales document.
''' DetalheVendaParaRelatorio only carries strings, many paired with a "Texto" variant for display.
''' PreAssinatura's full constructor joins the emission date, signing time, document code, gross
''' total and previous signature with semicolons. It signs that text through
''' AssinaturaDIgital.ASSINAT_ESTE_TEXTO11 and keeps the signed result, four characters sampled from
''' it and the document code in public fields. The one-argument constructor only stores a connection
''' string and leaves those fields Nothing.
''' </summary>
Public Class DetalheVendaParaRelatorio

    Public Property CodigoItemVenda() As String
    Public Property CodigoVenda() As String
    Public Property CodigoProduto() As String
    Public Property DesignacaoDoProduto() As String
    Public Property ValorUnitarioRetencao() As String
    Public Property NomeUnidadeProduto() As String
    Public Property MotivoDaIsensao() As String
    Public Property CodigoMotivo() As String
    Public Property TempoDeGarantia() As String
    Public Property PrecoUnitario() As String
    Public Property PrecoUnitarioTexto() As String
    Public Property DescontoComercial() As String
    Public Property DescontoComercialTexto() As String
    Public Property TaxaDoDesconto() As String
    Public Property TaxaDoDescontoTexto() As String
    Public Property TaxaRetencao() As String
    Public Property TaxaRetencaoTexto() As String
    Public Property ValorDescontoTexto() As String
    Public Property ImpostoDeConsumo() As String
    Public Property ImpostoDeConsumoTexto() As String
    Public Property TaxaDoImpostoDeConsumo() As String
    Public Property TaxaDoImpostoDeConsumoTexto() As String
    Public Property Quantidade() As String
    Public Property QuantidadeTexto() As String
    Public Property PrecoTotal() As String
    Public Property PrecoTotalTexto() As String
    Public Property DataFimGarantiaTexto() As String

End Class

Public Class PreAssinatura

    Public Teto_Assinado As String
    Public Quatro_caracteres As String
    Public Codigo_do_documentoAgt As String
    ''' <summary>
    ''' Set only by the one-argument constructor; the full constructor never assigns it.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Aqui vai carregar tudo no construtor da classe
    ''' </summary>
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Exemplo
    ''' </summary>
    Public Sub New(ByVal CodigoDocumento50 As String, ByVal Data_da_emissao_do_comento_de_venda50 As String, ByVal Data_e_Hora_da_AssinaturaAGT50 As String, ByVal GrossTotalJaNoFormatoAGT50 As String, ByVal Assinatura_Anterior50 As String, ByVal Usar_Assinatura_digital50 As Boolean, ByVal Estamos_em_Teste50 As Boolean, ByVal Momteiro_do_Modelo_NSABI_YETO50 As String)

        ' CDate parses the date text using the current culture and throws InvalidCastException if
        ' it cannot, so a bad date aborts the whole construction before anything is signed.
        Dim Data As String = Torvalor.Converter.FORMATAR_DATA_AAAA_MM_DD(CDate(Data_da_emissao_do_comento_de_venda50))

        ' The signing time goes into the text exactly as received, with no parsing or
        ' reformatting.
        Dim Hora As String = Data_e_Hora_da_AssinaturaAGT50

        Dim separador As String = ";", separador2 As String = ";", separador3 As String = ";", separador4 As String = ";"

        ' Field order and separators fix the exact text handed to the signer, so changing either
        ' changes what gets signed.
        Dim Data_e_Hora_da_AssinaturaAGT_Texto As String = Data & separador & Hora & separador2 & CodigoDocumento50 & separador3 & GrossTotalJaNoFormatoAGT50 & separador4 & Assinatura_Anterior50

        '' Aqui vai assinar a s string
        Dim Teto_digital55 As String

        Dim newLine As String = vbCrLf

        If Estamos_em_Teste50 = True Then

            Dim A1 As String = "Data: " & Data & newLine
            Dim A14 As String = "Data e hora:" & Hora & newLine
            Dim A2 As String = "Documento: " & CodigoDocumento50
            Dim A3 As String = newLine & "Total: " & GrossTotalJaNoFormatoAGT50 & newLine & "Assinatura anterior: " & Assinatura_Anterior50 & newLine
            '' Aqui é qua mostro quando tiver em testes
            Dim PRINT_TEXTO As String = "Texto por assinar: " & newLine & "" & Data_e_Hora_da_AssinaturaAGT_Texto

            Dim PRINT_ECRAN_TEXTO As String = A1 & A14 & A2 & A3 & PRINT_TEXTO

        End If

        ' Momteiro_do_Modelo_NSABI_YETO50 is passed through unchanged as the first argument, with
        ' the joined text as the second.
        Teto_digital55 = AssinaturaDIgital.ASSINAT_ESTE_TEXTO11(Momteiro_do_Modelo_NSABI_YETO50, Data_e_Hora_da_AssinaturaAGT_Texto)

        '' Quatro caracteres
        Dim Carac01 As String
        Dim Carac11 As String
        Dim Carac21 As String
        Dim Carac31 As String

        ' Substring throws ArgumentOutOfRangeException unless the signed text has at least 31
        ' characters. Example: for "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefg", indexes 0, 10, 20 and 30
        ' give "AKUe".
        Carac01 = Teto_digital55.Substring(0, 1)
        Carac11 = Teto_digital55.Substring(10, 1)
        Carac21 = Teto_digital55.Substring(20, 1)
        Carac31 = Teto_digital55.Substring(30, 1)

        Dim Quatro_caracteres35 As String = Carac01 & Carac11 & Carac21 & Carac31

        '' Estaos a finalizar aqui
        Me.Teto_Assinado = Teto_digital55

        Me.Quatro_caracteres = Quatro_caracteres35

        Me.Codigo_do_documentoAgt = CodigoDocumento50

    End Sub

End Class
