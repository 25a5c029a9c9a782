' Builds the plain-text blocks and file paths used when printing sales documents. The blocks cover
' the header (date, due date, currency, operator), a delivery statement, a two-line item entry,
' the customer address and a fixed certification line. Each text builder is a shared function that
' joins its inputs with CRLF breaks, so the caller can place the result directly in a printed
' field. The path helpers build locations under the data folder; two helpers download a supplier
' logo or regenerate a QR image through other modules when the file is absent. One function reads
' bank accounts over OleDb and returns them as a JSON array string.
Imports System.Data.OleDb
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Torvalor.JalviZa.FicheiroDaAGT
Imports Microsoft.Reporting.WinForms

Public Class AjudaRelatorio

    ''' <summary>
    ''' Produces five CRLF-terminated lines in the order RequestID, Data, Vencimento, Moeda,
    ''' Operador, so the block always ends with a line break.
    ''' </summary>
    Public Shared Function CRIAR_INFORMACAO_GERAL(IdTipoDoc50 As String, DataHota50 As String, DataVencimento50 As String, Moeda50 As String, NomeFuncionario50 As String,
                                                     IdRequisicao50 As String) As String
        Dim IdReq = IdRequisicao50
        ' Types PP, OR and NE, or a request id of "SEM ADESÃO" in any letter case, print N/A.
        ' "VAZIO" in any case prints dashes, and any other id is printed as given. Example: type
        ' "FT" with request "vazio" gives "RequestID: ----".
        If IdTipoDoc50 = "PP" Or
    IdTipoDoc50 = "OR" Or
    IdTipoDoc50 = "NE" Or
    UCase(IdRequisicao50) = "SEM ADESÃO" Then
            IdReq = "N/A"
        Else
            If UCase(IdRequisicao50) = "VAZIO" Then
                IdReq = "----"
            Else

            End If
        End If
        ' The dates arrive as text, and CDate parses them with the current culture before the
        ' shared converter reformats them. Text that CDate cannot read raises InvalidCastException
        ' to the caller.
        Dim data = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(CDate(DataHota50))
        Dim venc = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(CDate(DataVencimento50))
        Dim StrDat = "Data: " & data & vbCrLf
        Dim Reque = "RequestID: " & IdReq & vbCrLf
        Dim Getver = "Vencimento: " & venc & vbCrLf
        Dim Moed = "Moeda: " & Moeda50 & vbCrLf
        Dim Func = "Operador: " & NomeFuncionario50 & vbCrLf
        Return Reque & StrDat & Getver & Moed & Func
    End Function

    ''' <summary>
    ''' Chooses one of four delivery sentences by comparing the two dates and the two addresses.
    ''' </summary>
    Public Shared Function CRIA_NARRACAO_DE_ENTREGA(IdTipoDOc50 As String, DataRegisto50 As DateTime, DataEntrega50 As DateTime, EnderecoDecarga50 As String, EnderecoDeDescarga50 As String) As String


        ' Both addresses start as the same placeholder. When both inputs are "Vazio", "Sem
        ' Endereço" or empty, they compare equal and the sentence refers to the place of issue.
        Dim Endereco1 = "Local de emissão"
        Dim Endereco2 = "Local de emissão"

        If EnderecoDecarga50 <> "Vazio" And EnderecoDecarga50 <> "Sem Endereço" And EnderecoDecarga50 <> "" Then
            Endereco1 = EnderecoDecarga50
        End If

        If EnderecoDeDescarga50 <> "Vazio" And EnderecoDeDescarga50 <> "Sem Endereço" And EnderecoDeDescarga50 <> "" Then
            Endereco2 = EnderecoDeDescarga50
        End If

        Dim StrEntrega = "Os Bens/Serviços foram colocados à disposição do adquirente na data e local de emissão."
        ' Only the calendar day is compared. A registration at 09:00 and a delivery at 17:00 on
        ' the same day count as the same day.
        Dim dataDaRegisto = DataRegisto50.Date
        Dim DataDeEntrega = DataEntrega50.Date
        Dim Entrega2 = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataDeEntrega)
        ' Verificação dos casos
        If dataDaRegisto = DataDeEntrega Then
            If Endereco1 = Endereco2 Then
                StrEntrega = "Os Bens/Serviços foram colocados à disposição do adquirente na data e local de emissão."
            Else
                Dim Str1 = "Os Bens/Serviços foram colocados à disposição do adquirente na data de emissão."
                Dim Str2 = "Local: " & EnderecoDeDescarga50
                StrEntrega = Str1 & Str2
            End If
        Else
            If Endereco1 = Endereco2 Then
                Dim Str1 = "Os Bens/Serviços foram colocados à disposição do adquirente no dia "
                Dim Str2 = Entrega2 & " e no local de emissão."
                StrEntrega = Str1 & Str2
            Else
                Dim Str1 = "Os Bens/Serviços foram colocados à disposição do adquirente no dia "
                Dim Str2 = Entrega2 & ". Local: " & EnderecoDeDescarga50
                StrEntrega = Str1 & Str2
            End If
        End If
        Return StrEntrega
    End Function
    ''' <summary>
    ''' The Date parameters are assigned to String, so VB converts them with the current culture's
    ''' short date. A time part other than midnight is also appended.
    ''' </summary>
    Public Shared Function CriaDadosDavenda(Operador50 As String, DataEmissao50 As Date, DataVencimento50 As Date, Moeda50 As String, VendaAGT50 As String, TipoDoc50 As String) As String

        Dim DataEmi As String = DataEmissao50
        Dim DataVenci As String = DataVencimento50
        Dim Moeda = Moeda50
        Dim TipodeDoc = TipoDoc50
        Dim Natuker = TipodeDoc
        Dim Parte1 As String
        Parte1 = "Data de Emissão: " & DataEmi & vbCrLf & "Data de vencimento: " & DataVenci & vbCrLf
        Dim Parte2 As String
        Parte2 = "Moeda: " & Moeda & vbCrLf & "Tipo de documento: " & Natuker & vbCrLf
        Dim Parte3 As String
        Parte3 = "Operador: " & Operador50
        ' Parte3 has no trailing CRLF, so the block ends on the operator line.
        Return Parte1 + Parte2 + Parte3
    End Function
    Public Shared Function CRIAR_INFORMACAO_FACTURA_PEQUENA(Num50 As Integer, Nome50 As String, Qtd50 As String, Pu50 As String, TaxaIva50 As String, PT50 As String) As String

        ' Passes the item number and a length of 3 to the Numeros helper for the first column of
        ' the item line.
        Dim Num = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Num50, 3)
        Dim StrArtigo = Num & " | " & Nome50 & vbCrLf
        ' Every value is already formatted by the caller. Example: Qtd "2", Pu "150,00", taxa
        ' "14%" and PT "300,00" give "2 X 150,00 | 14% | 300,00".
        Dim BaixoApelido = Qtd50 & " X " & Pu50 & " | " & TaxaIva50 & " | " & PT50

        Return StrArtigo & BaixoApelido
    End Function
    ''' <summary>
    ''' Geral is empty, so the fixed certification text is returned unchanged. The two footer
    ''' functions below return the identical text, so a wording change must be made in all three.
    ''' </summary>
    Public Shared Function CRIAR_INFORMACAO_DO_CERTIFICADO() As String
        Dim NumAGT As String
        NumAGT = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [Versão 8.5]"
        Dim Geral As String
        Geral = ""
        Return NumAGT & Geral
    End Function

    Public Shared Function CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO() As String
        Dim NumAGT As String
        NumAGT = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [Versão 8.5]"
        Dim Geral As String
        Geral = ""
        Return NumAGT & Geral
    End Function

    ''' <summary>
    ''' Lines, in order: the salutation, the name, "NIF: …", the address, "TELEFONE: …", then
    ''' "province - country" with no trailing break.
    ''' </summary>
    Public Shared Function Criar_Cabecalho_do_Cliente(Nome50 As String, Nif50 As String, Telefone50 As String, Email50 As String, Pais50 As String, Provincia50 As String, Endereco50 As String) As String
        Dim NomeCliente = Nome50
        Dim Telefone = Telefone50
        Dim NifCliente = Nif50
        Dim Provincia = Provincia50
        Dim Endereco = Endereco50
        Dim cli As String
        cli = "Exmo (s) Sr.(s) " & vbCrLf & NomeCliente & vbCrLf

        Dim cliDois As String
        cliDois = "NIF: " & NifCliente & vbCrLf & Endereco & vbCrLf & "TELEFONE: " & Telefone

        Dim cliTres As String
        cliTres = vbCrLf & Provincia & " - " & Pais50

        Return cli & cliDois & cliTres


    End Function
    Public Shared Function CRIAR_INFORMACAO_RODAPE_PUBLICIDADE() As String
        Dim NumAGT As String
        NumAGT = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [Versão 8.5]"
        Dim Geral As String
        Geral = ""
        Return NumAGT & Geral
    End Function

    ''' <summary>
    ''' Example: type "FT" with id "123" gives &lt;data folder&gt;/Fotos/Facturas/AAMFT123.png. The
    ''' forward slashes are accepted by Windows file APIs.
    ''' </summary>
    Public Shared Function BUSCAR_CAMINHO_DO_CODIGO_QR(PastaDados50 As String, TipoDoc50 As String, IdDocumentoJalnevan50 As String) As String
        Return PastaDados50 & "/Fotos/Facturas/" & "AAM" & TipoDoc50 & IdDocumentoJalnevan50 & ".png"
    End Function

    Public Shared Function BUSCAR_CAMINHO_DA_LOGO_DA_EMPRESA(PastaDados50 As String) As String

        Return PastaDados50 & "/Fotos/Empresa/Logo.png"


    End Function
    Public Shared Function BUSCAR_CAMINHO_DA_LOGO_DO_FORNECEDOR(PastaDados50 As String, NifFornecedor50 As String) As String

        Return PastaDados50 & "/Fotos/Fornecedores/" & NifFornecedor50 & ".png"


    End Function
    ''' <summary>
    ''' Returns True only when the file was missing and the download call completed without an
    ''' exception. It returns False when the file already exists, and also on any error after a
    ''' message box is shown.
    ''' </summary>
    Public Shared Function BAIXAR_LOGO_DO_FORNECEDOR_AG_CASO_NAO_EXISTA(Nif50 As String, CaminhoLogo50 As String) As Boolean
        Try
            Dim x As Boolean
            x = Torvalor.JalviZa.Ficheiro.VERIFICAR_SE_UM_FICHEIRO_EXISTE(CaminhoLogo50)
            If x = False Then

                Torvalor.JalviZa.FicheiroDaAGT.BAIXAR_LOGO_DD_FORNECEDOR(Nif50, CaminhoLogo50)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Não foi possível baixa a logomarca do Fornecedor!")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' When the existence check on the given path reports False, VendasAGT.CRIAR_CODIGO_QR is asked
    ''' to build the image from the two sale ids and the type; otherwise nothing happens.
    ''' </summary>
    Public Shared Sub RECRIAR_CODIGO_QR_CASO_NAO_EXISTA(PastaDados50 As String, IdVendaSige50 As String, IdvendaAGT50 As String, IdTipo50 As String)

        Dim x = Torvalor.JalviZa.Ficheiro.VERIFICAR_SE_UM_FICHEIRO_EXISTE(PastaDados50)
        If x = False Then
            Dim c As Boolean = VendasAGT.CRIAR_CODIGO_QR(IdVendaSige50, IdvendaAGT50, IdTipo50)
        Else

        End If
    End Sub
    Public Shared Function CRIAR_JSON_DE_BANCOS(St50 As String) As String
        Dim ConexaoBD As New OleDbConnection
        Dim Selector As New OleDbCommand

        ConexaoBD.ConnectionString = St50
        ' The connection is opened before Try, so a failed Open throws without running Finally.
        ' From there on, Finally closes the reader, the command and the connection whether the
        ' loop completes or throws.
        ConexaoBD.Open()
        Dim lerDaTabela As OleDbDataReader = Nothing
        Try
        Dim SqlTexto As String
        SqlTexto = "SELECT tb12Bancos.CodigoDoBanco, tb12Bancos.Designacao, tb12Bancos.Abreviatura, tb12ContasBancarias.NumeroDeConta, tb12ContasBancarias.Iban FROM tb12ContasBancarias INNER JOIN tb12Bancos ON tb12Bancos.CodigoDoBanco = tb12ContasBancarias.CodigoDoBanco"
        Selector.CommandText = SqlTexto
        Selector.CommandType = CommandType.Text
        Selector.Connection = ConexaoBD
        lerDaTabela = Selector.ExecuteReader
        Dim JSON As New System.Text.StringBuilder
        JSON.Append("[")
        ' The counter puts a comma before every object except the first. Three rows give
        ' [{…},{…},{…}], and no rows give "[]".
        Dim primeira As Integer = 1
        While lerDaTabela.Read()
            If primeira > 1 Then JSON.Append(",")
            JSON.Append("{")
            ' Each column goes through ToString, so a database null becomes an empty string value.
            ' The keys always appear in the order CodigoBanco, Designacao, Apelido, ContaBancaria,
            ' Iban.
            JSON.Append("""CodigoBanco"":""" & lerDaTabela.Item(0).ToString() & """,")
            JSON.Append("""Designacao"":""" & lerDaTabela.Item(1).ToString() & """,")
            JSON.Append("""Apelido"":""" & lerDaTabela.Item(2).ToString() & """,")
            JSON.Append("""ContaBancaria"":""" & lerDaTabela.Item(3).ToString() & """,")
            JSON.Append("""Iban"":""" & lerDaTabela.Item(4).ToString() & """")
            JSON.Append("}")
            primeira += 1
        End While
        JSON.Append("]")

        Return JSON.ToString()
        Finally
            If lerDaTabela IsNot Nothing Then lerDaTabela.Close()
            Selector.Dispose()
            ConexaoBD.Close()
            ConexaoBD.Dispose()
        End Try
    End Function

End Class
