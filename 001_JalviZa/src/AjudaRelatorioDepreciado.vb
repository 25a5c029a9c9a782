' Builds the plain text blocks that report layouts place in their fields: company and customer
' headers, sale data dated today with a due date fifteen days on, fixed footer lines, a QR image
' path, and a JSON array of bank accounts read from the database. The shared methods are
' independent and can be called in any order, drawing only on the connection string and settings
' in Navegacao; lines inside each block are separated with ControlChars.NewLine.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text
Imports Torvalor
Imports Torvalor.EmpresaGERAL


Public Class AjudaRelatorioDepreciado

    ''' <summary>
    ''' Loads the company record on each call and returns five lines: NIF, address, province with
    ''' the fixed country, telephone, then email, with no break after the last.
    ''' </summary>
    Public Shared Function CRIAR_CABECALHO_PARA_A4_HORIZONTAL() As String
        Dim MinhaEmpresaREF As New Empresa(Navegacao.BUSCAR_STRING_DE_CONEXAO)

        Dim NIF As String = MinhaEmpresaREF.Contribuinte
        Dim Contacto As String = MinhaEmpresaREF.Telefones
        Dim Email As String = MinhaEmpresaREF.Email
        Dim Pais As String = "Angola"
        Dim Provincia As String = MinhaEmpresaREF.Provincia
        Dim Morada As String = MinhaEmpresaREF.Endereco

        Dim NIFText As String = "NIF: " & NIF & ControlChars.NewLine
        Dim MoradaText As String = "ENDEREÇO: " & Morada & ControlChars.NewLine
        ' Despite its name this holds province and country, e.g. province Bengo gives "Bengo -
        ' Angola"; the telephone sits in EmailText.
        Dim TelefoneText As String = Provincia & " - " & Pais & ControlChars.NewLine
        Dim EmailText As String = "TELEFONE: " & Contacto & ControlChars.NewLine & "EMAIL: " & Email


        Return NIFText & MoradaText & TelefoneText & EmailText
    End Function

    ''' <summary>
    ''' Returns the same five lines as the horizontal header, built the same way, so any wording
    ''' change has to be made in both methods.
    ''' </summary>
    Public Shared Function CRIAR_CABECALHO_PARA_A4_VERTICAL() As String
        Dim MinhaEmpresaREF As New Empresa(Navegacao.BUSCAR_STRING_DE_CONEXAO)

        Dim NIF As String = MinhaEmpresaREF.Contribuinte
        Dim Contacto As String = MinhaEmpresaREF.Telefones
        Dim Email As String = MinhaEmpresaREF.Email
        Dim Pais As String = "Angola"
        Dim Provincia As String = MinhaEmpresaREF.Provincia
        Dim Morada As String = MinhaEmpresaREF.Endereco

        Dim NIFText As String = "NIF: " & NIF & ControlChars.NewLine
        Dim MoradaText As String = "ENDEREÇO: " & Morada & ControlChars.NewLine
        Dim TelefoneText As String = Provincia & " - " & Pais & ControlChars.NewLine
        Dim EmailText As String = "TELEFONE: " & Contacto & ControlChars.NewLine & "EMAIL: " & Email


        Return NIFText & MoradaText & TelefoneText & EmailText
    End Function

    ''' <summary>
    ''' Looks the customer up by code and returns six lines: salutation, name, NIF, unlabelled
    ''' address, telephone, then province with country. The lookup's result replaces the instance
    ''' created on the next line, so every field shown comes from the lookup.
    ''' </summary>
    Public Shared Function Criar_Cabecalho_do_Cliente(IdCliente50 As String) As String
        Dim MeuCliente As New ClienteDaqui11
        MeuCliente = ClienteDaqui11.BUSCAR_UM_CLIENTE_POR_CODIGO(IdCliente50)

        Dim Nome_Cliente As String = MeuCliente.Nome_Cliente
        Dim Telefone1 As String = MeuCliente.Telefone1
        Dim Pais As String = "Angola"
        Dim NIF As String = MeuCliente.NIF
        Dim Provincia As String = MeuCliente.NomeProvincia
        Dim Morada As String = MeuCliente.Endereco

        Dim NomeCliente As String = "Exmo (s) Sr.(s): " & ControlChars.NewLine & Nome_Cliente & ControlChars.NewLine
        Dim CorpoCabecalho As String = "NIF: " & NIF & ControlChars.NewLine & Morada & ControlChars.NewLine & "TELEFONE: " & Telefone1
        Dim RodapeDoCabecalho As String = ControlChars.NewLine & Provincia & " - " & Pais



        Return NomeCliente & CorpoCabecalho & RodapeDoCabecalho
    End Function
        ''' <summary>
        ''' Returns five lines: emission date, due date, currency, the fixed type Factura and the
        ''' operator; the due date is today plus fifteen days, with AddDays carrying over month and
        ''' year ends.
        ''' </summary>
        Public Shared Function CriaDadosDavenda() As String

        Dim DataEmissao As String = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Now.Date)
        Dim DataVencimento As String = Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Now.Date.AddDays(15))

        Dim Moeda As String = "AOA"
        Dim TipoDocumento As String = "Factura"
        Dim Armazem As String = "Uíge"
        Dim Operador As String = Navegacao.UsernameLogado

        Dim DataEmissaoVencimento As String = "Data de Emissão: " & DataEmissao & ControlChars.NewLine & "Data de vencimento: " & DataVencimento & ControlChars.NewLine
        Dim MoedaDocumentoArmazem As String = "Moeda: " & Moeda & ControlChars.NewLine & "Tipo de documento: " & TipoDocumento & ControlChars.NewLine
        Dim OperadorText As String = "Operador: " & Operador


        Return DataEmissaoVencimento & MoedaDocumentoArmazem & OperadorText
    End Function
    ''' <summary>
    ''' Returns a single line with no break; the two rodape methods below return the same wording,
    ''' so a footer change means editing all three.
    ''' </summary>
    Public Shared Function CRIAR_INFORMACAO_DO_CERTIFICADO() As String
        Dim CERTIFICADO As String = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [vERSÃO 8.5]"
        Dim ValidacaoAGT As String = ""
        Return CERTIFICADO + ValidacaoAGT
    End Function

    ''' <summary>
    ''' Returns fixed text only; nothing in it is filled from the current date.
    ''' </summary>
    Public Shared Function CRIAR_DATA_ASSINATURA() As String
        Dim LOCAL As String = "UÍGE, AOS XX-XX-XXX"
        Dim DATA As String = ""
        Return LOCAL + DATA
    End Function

    Public Shared Function CRIAR_INFORMACAO_RODAPE_DOCUMENTO_INTERNO() As String
        Dim CERTIFICADO As String = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [Versão 8.5]"
        Dim ValidacaoAGT As String = ""
        Return CERTIFICADO + ValidacaoAGT
    End Function

    Public Shared Function CRIAR_INFORMACAO_RODAPE_PUBLICIDADE() As String
        Dim CERTIFICADO As String = "Processado por programa validado nº FE/96/AGT/2025 ANGOGESTÃO [Versão 8.5]"
        Dim ValidacaoAGT As String = ""
        Return CERTIFICADO + ValidacaoAGT
    End Function

    ''' <summary>
    ''' Returns four lines, each ending in a break: today's date, a due date fifteen days later, the
    ''' currency, and an empty last line, so this block ends with a blank line.
    ''' </summary>
    Public Shared Function CRIAR_INFORMACAO_GERAL() As String
        Dim DATA As String = "Data: " & Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Now.Date) & ControlChars.NewLine
        Dim VENCIMENTO As String = "Vencimento: " & Torvalor.Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Now.Date.AddDays(15)) & ControlChars.NewLine
        Dim MOEDA As String = "Moeda: " & "AOA" & ControlChars.NewLine
        Dim ORIGEM As String = "" & "" & ControlChars.NewLine

        Return DATA & VENCIMENTO & MOEDA & ORIGEM
    End Function

    ''' <summary>
    ''' Joins the configured folder, a forward slash, the prefix AAM, the document type and the id,
    ''' e.g. type "FT" and id "42" give "&lt;folder&gt;/AAMFT42.png"; the file is neither checked
    ''' nor created here.
    ''' </summary>
    Public Shared Function BUSCAR_CAMINHO_DO_CODIGO_QR(TipoDoc50 As String, IdDocumentoJalnevan50 As String) As String
        Dim Caminho1 As String = Navegacao.CaminhoPastaDeFotosQR80
        Return Caminho1 & "/" & "AAM" & TipoDoc50 & IdDocumentoJalnevan50 & ".png"
    End Function
    ''' <summary>
    ''' Reads every bank account joined to its bank and writes a JSON array by hand. Each row
    ''' becomes one object with a 1-based Numero, Nomebanco, Conta and Iban, all as strings, and
    ''' these are the keys FacturaBancosDepreciado reads back. No rows give "[]".
    ''' </summary>
    Public Shared Function CRIAR_JSON_DE_BANCOS() As String
        Dim MyConnection As New OleDb.OleDbConnection
        Dim MyCommand As New OleDb.OleDbCommand
        MyConnection.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
        MyConnection.Open()

        Dim DatasReader As OleDb.OleDbDataReader
        Dim sql As String = "SELECT tb12Bancos.Abreviatura, tb12ContasBancarias.NumeroDeConta, tb12ContasBancarias.Iban " & _
                            "FROM tb12ContasBancarias " & _
                            "INNER JOIN tb12Bancos ON tb12Bancos.CodigoDoBanco = tb12ContasBancarias.CodigoDoBanco"
        MyCommand.CommandText = sql
        MyCommand.CommandType = CommandType.Text
        MyCommand.Connection = MyConnection
        DatasReader = MyCommand.ExecuteReader
        Dim sb As New StringBuilder()
        sb.Append("[")

        Dim Contador As Integer = 1
        Do While DatasReader.Read
            ' A comma goes before every object but the first, so two rows give [{...},{...}] with
            ' no trailing comma.
            If Contador > 1 Then
                sb.Append(",")
            End If

            sb.Append("{")
            sb.Append("""Numero"":""" & Contador & """,")
            sb.Append("""Nomebanco"":""" & DatasReader.Item(0).ToString & """,")
            sb.Append("""Conta"":""" & DatasReader.Item(1).ToString & """,")
            sb.Append("""Iban"":""" & DatasReader.Item(2).ToString & """")
            sb.Append("}")

            Contador = Contador + 1
        Loop

        sb.Append("]")

        MyConnection.Close()
        Return sb.ToString()
    End Function
End Class
