' Builds the rows of a client contact-history report. One shared function joins a client's
' relationship records to the client table, filters them by registration-date range, and turns
' each row into an instance of this class. Each item carries its record's fields plus report-wide
' values: company header, period, signature line, user names, footer and logo path. These values
' repeat on every row, so a report bound to the list can read them from any item. Company details
' come from an EmpresaResumida built from the same connection string used for the query.
Imports Bunifu
Imports BunifuAnimatorNS
Imports System.Data
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Public Class ImprimirRelacionamentoCLIENTE
    Public Property NumeroOrdem As String
    Public Property CodigoRelacionamento As String
    Public Property CodigoCliente As String
    Public Property NomeDoCliente As String
    Public Property ApelidoDoCliente As String
    Public Property CanalDeContacto As String
    Public Property DataContactoTexto As String
    Public Property DataProximoContactoTexto As String
    Public Property DescricaoDoContacto As String
    Public Property TipoContacto As String
    Public Property NomeDeUsuarioRegistador As String
    Public Property DataUltimaCompra As String
    Public Property EmailDoCliente As String
    Public Property DataPrimeiraCompra As String
    Public Property Dataregisto As String
    Public Property NumeroDeFacturasVendas As Integer
    Public Property NumeroDeFacturasServicos As Integer
    Public Property ValorFacturado As Double
    Public Property ValorFacturadoTexto As String
    Public Property ValorEmDivida As Double
    Public Property ValorEmDividaTexto As String
    Public Property EstadoDoliente As String
    Public Property NifDoCliente As String
    Public Property TelefoneDoCliente As String
    Public Property EnderecoDoCliente As String
    Public Property NomeResponsavel As String
    Public Property Observacao As String
    Public Property CabecalhoDoRelatorio As String
    Public Property NomeDoUtilizador As String
    Public Property NomeDeUsuario As String
    Public Property NomeEmpresa As String
    Public Property TituloDoRelatorio As String
    Public Property DataAssinatura As String
    Public Property Foto As String
    Public Property RodapePublicidadeJALNEVAN As String
    Public Property PeriodoDoRelatorio As String
    ''' <summary>
    ''' St50 serves both as the OleDb connection string and as the source for the company data. If
    ''' no record matches, an empty list is returned.
    ''' </summary>
    Public Shared Function LISTAR(St50 As String, IdCli50 As String, DataInicio50 As Date, DataFim50 As Date, Username50 As String, NomeDoUser50 As String, CaminhoLogo50 As String) As List(Of ImprimirRelacionamentoCLIENTE)
        Dim Empresa As EmpresaResumida
        Empresa = New EmpresaResumida(St50)
        Dim Cn As New OleDbConnection
        Dim cmd As New OleDbCommand
        Cn.ConnectionString = St50
        Dim reader As OleDbDataReader
        Dim Rodape1 As String, Rodape2 As String
        Dim NomeResponsavel As String
        ' Nothing below reassigns this, so every item gets "N/A" as its responsible name.
        NomeResponsavel = "N/A"
        Cn.Open()
        Try
        Dim NomeDaTabela As String
        Dim Campos01 As String, campos02 As String
        Dim campos03 As String, campos As String
        Dim DADO01 As String, DADO02 As String, DADO03 As String, DADO As String
        Dim SQL As String
        ' Each fragment but the last ends with a comma, so the concatenation forms a valid column
        ' list. The reader indexes 0 to 8 below follow this exact order.
        Campos01 = "R.CodigoRelacionamento, R.CodigoCliente, R.TipoDeContacto, R.CanalDeContacto,"
        campos02 = "R.DataRegisto, R.DataContacto, R.DescricaoDaConversa, R.NomeDeUsuario,"
        campos03 = "E.Designacao"
        '--------------------
        campos = Campos01 & campos02 & campos03
        '----------------------------
        Dim WhereData, WhereCli As String
        ' CDATE turns the stored value into a date so BETWEEN compares dates. Both bounds are
        ' inclusive.
        WhereData = " AND CDATE(R.DataRegisto) BETWEEN ? AND ?"
        ' The WHERE clause holds both the join condition and the client filter. It must precede
        ' WhereData, because WhereData starts with AND.
        WhereCli = " WHERE R.CodigoCliente = E.CodigoCliente and R.CodigoCliente = ?"
        '------------------
        DADO01 = WhereCli
        DADO02 = WhereData
        DADO = DADO01 + DADO02
        '-------------------
        SQL = "SELECT " & campos & " FROM tb01RelacionamentosCliente as R, tb01Clientes as E" & DADO & ""
        cmd.CommandText = SQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = Cn
        ' OleDb placeholders are positional, so parameters must be added in the order of the ?
        ' marks: client code, then start date, then end date. A Nothing client code is sent as an
        ' empty string.
        cmd.Parameters.Add("?", OleDbType.VarWChar).Value = If(IdCli50, "")
        cmd.Parameters.Add("?", OleDbType.Date).Value = DataInicio50
        cmd.Parameters.Add("?", OleDbType.Date).Value = DataFim50
        reader = cmd.ExecuteReader()
        Dim SOMA As Double, NumeroDeLinhas As Integer
        SOMA = 0
        Dim lista As New List(Of ImprimirRelacionamentoCLIENTE)
        NumeroDeLinhas = 0
        While reader.Read
            '-------------------------
            NumeroDeLinhas = NumeroDeLinhas + 1
            Dim Item As ImprimirRelacionamentoCLIENTE
            Item = New ImprimirRelacionamentoCLIENTE
            ' Running row count, converted to a string with a length of 3, used as the order
            ' number.
            Item.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NumeroDeLinhas, 3)
            Item.CodigoRelacionamento = reader.Item(0)
            Item.CodigoCliente = reader.Item(1)
            Item.TipoContacto = reader.Item(2)
            Item.CanalDeContacto = reader.Item(3)
            Item.Dataregisto = reader.Item(4)
            '-------------------------
            Item.DataContactoTexto = If(IsDBNull(reader.Item(5)), "", CStr(reader.Item(5)))
            Item.DescricaoDoContacto = If(IsDBNull(reader.Item(6)), "", CStr(reader.Item(6)))
            Item.NomeDeUsuarioRegistador = reader.Item(7)
            Item.NomeDoCliente = UCase(reader.Item(8))
            Dim DataInicio As String, DataFim As String
            DataInicio = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataInicio50)
            DataFim = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(DataFim50)
            ' When both dates are equal the period is a single date. Otherwise it reads "start À
            ' end".
            If DataInicio50 = DataFim50 Then
                Item.PeriodoDoRelatorio = DataInicio
            Else
                Item.PeriodoDoRelatorio = DataInicio & " À " & DataFim
            End If
            'PEGAR EM DADOS DA EMRPESA E COLOCAR NO MODELOe PASSAR O MODELO POR PARAMETRO 
            Item.CabecalhoDoRelatorio = ClasseAgora.CRIAR_CABECALHO_EMPRESA(Empresa.Contribuinte, Empresa.Endereco, Empresa.Telefones, Empresa.Email)
            Item.NomeDoUtilizador = NomeDoUser50
            Item.NomeDeUsuario = Username50
            Item.NomeEmpresa = UCase(Empresa.Designacao)
            Item.TituloDoRelatorio = "HISTÓRICO DE CONTACTO COM O CLIENTE"
            Dim dia As String, mes As String
            ' The signature line uses today's date, not the report range: province in upper case,
            ' day as two characters, month name from Soldevan, then the year.
            dia = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            mes = Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)
            Item.DataAssinatura = UCase(Empresa.Provincia) & ", AOS " & dia & " DE " & mes & " DE " & Now.Year
            Item.NomeResponsavel = NomeResponsavel
            Item.RodapePublicidadeJALNEVAN = ClasseAgora.PublicidadeJALNEVAN()
            Item.Foto = CaminhoLogo50
            lista.Add(Item)
        End While
        ' Finally still runs after this Return, so the reader and connection are closed before the
        ' caller receives the list.
        Return lista
        Finally
            ' The check covers a failure before ExecuteReader assigned the reader.
            If reader IsNot Nothing Then reader.Close()
            Cn.Close()
        End Try
    End Function
End Class
