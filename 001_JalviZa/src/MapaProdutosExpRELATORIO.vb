' Builds report rows for products whose expiry date has passed or is close, reading them from the
' tb03Produtos table over OLE DB. Each of the two listing methods runs one SELECT restricted to
' products with positive stock in a category flagged to expire, ordered by designation. For every
' row read it creates a new instance, copies the product columns, derives the remaining days,
' status text and colour, and repeats the same company header, signature and issue-place fields.
' Row numbering uses the NumeroOrdem property of the instance the method is called on, so repeated
' calls on one instance keep counting. The reader and connection are closed in Finally, whether
' the loop completes or throws.
Imports Torvalor.JalviZa
Imports Torvalor.JalviZa.Soldevan
Imports Torvalor

''' <summary>
''' Each instance is one report line. Company and report fields are set identically on every row, so
''' any single row carries the header and footer data.
''' </summary>
Public Class MapaProdutosExpRELATORIO
    ''' <summary>
    ''' Declared as String, but the listing methods also use it on the calling instance as a running
    ''' counter. Each row's own copy holds the formatted number.
    ''' </summary>
    Public Property NumeroOrdem As String
    Public Property CodigoProduto As String
    Public Property CodigoProdutoManual As String
    Public Property NomeDoProduto As String
    Public Property CorDoProduto As String
    Public Property CorDoEstado As String
    Public Property EstadoDoProduto As String
    Public Property ObservacaDoEstado As String
    ''' <summary>
    ''' The Date value is used to compute Diasrestantes, while DataExpiracaoTexto holds the
    ''' formatted version.
    ''' </summary>
    Public Property DataExpiracao As Date
    Public Property DataExpiracaoTexto As String
    Public Property EstoqueExistente As Integer
    Public Property EstoqueExistenteTexto As String
    ''' <summary>
    ''' Never negative. Already expired products get 0 rather than a negative count.
    ''' </summary>
    Public Property Diasrestantes As Integer
    Public Property MetodoDeCusteio As String
    Public Property ApelidoDaMoeda As String
    Public Property PrecoDeVenda As Double
    Public Property PrecoDeVendaTexto As String
    'EMPRESA
    Public Property NifdaEmpresa As String
    Public Property EnderecoEmpresa As String
    Public Property TelefoneEmpresa As String
    Public Property EmailEmpresa As String
    'RELATORIO
    Public Property CabecalhoDoRelatorio As String
    Public Property NomeDoSenhorUtilizador As String
    Public Property NomeDoGerente As String
    Public Property NomeDeUsuario As String
    Public Property NomeEmpresa As String
    Public Property NomeDoUtilizador As String
    Public Property TituloDoRelatorio As String
    Public Property AssinaturaDoResponsavel As String
    Public Property DataAssinatura As String
    Public Property FotoDados As String
    Public Property RodapePublicidadeJALNEVAN As String

    ''' <summary>
    ''' Lists products whose expiry date is today or earlier. The flag only chooses between red and
    ''' black for CorDoEstado, and every row is marked "Expirado". An empty result gives an empty
    ''' list.
    ''' </summary>
    Public Function LISTAR_PRODUTOS_EXPIRADOS(ByVal OMundoEhColorido50 As Boolean) As List(Of MapaProdutosExpRELATORIO)
        Dim Criterios As String = " ORDER BY Designacao ASC"
        Dim AccessConnection As New System.Data.OleDb.OleDbConnection
        Dim AccessCommand As New System.Data.OleDb.OleDbCommand
        AccessConnection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        AccessConnection.Open()
        Dim Reader As System.Data.OleDb.OleDbDataReader = Nothing
        Try
        Dim Campos1 As String = "CodigoProduto, Designacao, PrecoDeVenda,"
        Dim Campos2 As String = "MetodoCusteio,"
        Dim Campos3 As String = "CodigoProdutoExterno, EstoqueActual, DataExpiracao"
        Dim Campos4 As String = ""
        Dim Campos As String = (Campos1 + Campos2 + Campos3 + Campos4)
        ' The current date is concatenated as text and parsed back by Access's cdate. Because the
        ' comparison is <=, a product expiring today is included.
        Dim StrCommand As String = "SELECT " + Campos + " FROM tb03Produtos" + " where cdate(DataExpiracao) <= cdate('" + Now.Date + "') and EstoqueActual > 0 AND EssaCategoriaExpira = True" + Criterios + ""
        AccessCommand.CommandText = StrCommand
        AccessCommand.CommandType = CommandType.Text
        AccessCommand.Connection = AccessConnection
        ' Reader columns follow the SELECT order: 0 code, 1 designation, 2 price, 3 costing
        ' method, 4 external code, 5 stock, 6 expiry date.
        Reader = AccessCommand.ExecuteReader
        Dim QtRecibido As Double = 0
        Dim ListaFinal As New List(Of MapaProdutosExpRELATORIO)
        Dim IndexT As Integer = 0
        While Reader.Read
            ' Increments the caller's NumeroOrdem rather than a local. A second call on the same
            ' instance continues from the last number of the previous call instead of restarting.
            NumeroOrdem += 1
            Dim Mapa As New MapaProdutosExpRELATORIO
            Mapa.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(CInt(NumeroOrdem), 3)
            ' CStr, CDbl, CInt and CDate throw on a DBNull column value. Such an exception leaves
            ' the loop, and Finally still closes the reader and connection.
            Mapa.CodigoProduto = CStr(Reader(0))
            Mapa.NomeDoProduto = CStr(Reader(1))
            Mapa.PrecoDeVenda = CDbl(Reader(2))
            Mapa.MetodoDeCusteio = CStr(Reader(3))
            Mapa.CodigoProdutoManual = CStr(Reader(4))
            Mapa.EstoqueExistente = CInt(Reader(5))
            Mapa.DataExpiracao = CDate(Reader(6))
            Mapa.EstoqueExistenteTexto = CStr(Mapa.EstoqueExistente & " Un")
            Mapa.DataExpiracaoTexto = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Mapa.DataExpiracao)
            ' DateDiff counts day boundaries from today to the expiry date. Expiry three days ago
            ' gives -3, which the branch below turns into 0.
            Dim DiasQueFaltam = CInt(DateDiff(DateInterval.Day, Now.Date, Mapa.DataExpiracao))
            If DiasQueFaltam > 0 Then
                Mapa.Diasrestantes = DiasQueFaltam
            Else
                Mapa.Diasrestantes = 0
            End If
            If OMundoEhColorido50 = True Then
                Mapa.CorDoEstado = "Red"
            Else
                Mapa.CorDoEstado = "Black"
            End If
            Mapa.EstadoDoProduto = "Expirado"
            Mapa.ObservacaDoEstado = Mapa.EstadoDoProduto
            ' The price is formatted with the AOA currency code.
            Mapa.PrecoDeVendaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Mapa.PrecoDeVenda, False, "AOA", 4)
            Mapa.NifdaEmpresa = Navegacao.NifDaEmpresa
            Mapa.EmailEmpresa = EmailDaEmpresa
            Mapa.TelefoneEmpresa = TelefonedaEmpresa
            Mapa.EnderecoEmpresa = EnderecodaSede
            Dim NIF = "NIF: " & Mapa.NifdaEmpresa & vbNewLine
            Dim ENDERECO = "ENDEREÇO: " & Mapa.EnderecoEmpresa & vbNewLine
            Dim EMAIL = "EMAIL: " & Mapa.EmailEmpresa & vbNewLine
            Dim TELEFONE = "TELEFONE: " & Mapa.TelefoneEmpresa
            ' NIF, address and email each end with a newline and the phone line does not, giving a
            ' four-line header with no trailing break.
            Mapa.CabecalhoDoRelatorio = (NIF + ENDERECO + EMAIL + TELEFONE)
            'ASSINATURA(S)
            Mapa.NomeDoSenhorUtilizador = NomeFuncionarioLogado
            Mapa.NomeDeUsuario = UsernameLogado
            ' Called inside the loop, so the signature is looked up again, with a fresh connection
            ' string, for every row read.
            Mapa.AssinaturaDoResponsavel = UniversalForms.ChefeAssinateRESUMO.BUSCAR_UMA_ASSINATURA_COMPLETA(BUSCAR_STRING_DE_CONEXAO(), "GST")
            ' NomeDoUtilizador receives the signature text, not the logged-in name. The logged-in
            ' name is kept in NomeDoSenhorUtilizador.
            Mapa.NomeDoUtilizador = Mapa.AssinaturaDoResponsavel
            'TITULO
            Mapa.NomeEmpresa = UCase(Navegacao.NomeEmpresa)
            Mapa.TituloDoRelatorio = "LISTAGEM DE PRODUTOS"
            'NOME DO LOCAL DA EMISSAO
            Dim DiaAtualDoSistema = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Dim MesAtual = Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)
            ' Day 5 becomes "05", giving text shaped like "PROVINCE, AOS 05 DE <month name> DE
            ' <year>", with the province upper-cased.
            Mapa.DataAssinatura = UCase(NomeProvincia) & ", AOS " & DiaAtualDoSistema & " DE " & MesAtual & " DE " & Now.Year
            'Infro de Publicidade
            Mapa.RodapePublicidadeJALNEVAN = "----"
            Mapa.FotoDados = "---"
            ListaFinal.Add(Mapa)

        End While
        Return ListaFinal
        Finally
            ' The reader is closed before the connection. The null check covers a failure that
            ' happens before ExecuteReader assigns it.
            If Reader IsNot Nothing Then Reader.Close()
            AccessConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists products expiring before today plus the given number of days, including ones already
    ''' expired. The day window also sets the threshold between green and purple.
    ''' </summary>
    Public Function LISTAR_PRODUTOS_QUASE_A_EXPIRAR(ByVal DisadePreVencimento50 As Integer, ByVal OMundoEhColorido50 As Boolean) As List(Of MapaProdutosExpRELATORIO)
        ' With a window of 10, DataLimite is ten days from today's date with no time part.
        Dim DataLimite = Now.Date.AddDays(DisadePreVencimento50)
        Dim Criterios As String = " ORDER BY Designacao ASC"
        Dim AccessConnection As New System.Data.OleDb.OleDbConnection
        Dim AccessCommand As New System.Data.OleDb.OleDbCommand
        AccessConnection.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        AccessConnection.Open()
        Dim Reader As System.Data.OleDb.OleDbDataReader = Nothing
        Try
        Dim Campos1 As String = "CodigoProduto, Designacao, PrecoDeVenda,"
        Dim Campos2 As String = "MetodoCusteio,"
        Dim Campos3 As String = "CodigoProdutoExterno, EstoqueActual, DataExpiracao"
        Dim Campos4 As String = ""
        Dim Campos As String = (Campos1 + Campos2 + Campos3 + Campos4)
        ' The comparison is strict. With a window of 10, a product expiring exactly on day 10 is
        ' left out, while one on day 9 is listed.
        Dim StrCommand As String = "SELECT " + Campos + " FROM tb03Produtos" + " where (cdate(DataExpiracao) < cdate('" + DataLimite + "')) and (EstoqueActual > 0) AND EssaCategoriaExpira = True" + Criterios + ""
        AccessCommand.CommandText = StrCommand
        AccessCommand.CommandType = CommandType.Text
        AccessCommand.Connection = AccessConnection
        Reader = AccessCommand.ExecuteReader
        Dim QtRecibido As Double = 0
        Dim ListaFinal As New List(Of MapaProdutosExpRELATORIO)
        Dim IndexT As Integer = 0
        While Reader.Read
            NumeroOrdem += 1
            Dim Mapa As New MapaProdutosExpRELATORIO
            Mapa.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(CInt(NumeroOrdem), 3)
            Mapa.CodigoProduto = CStr(Reader(0))
            Mapa.NomeDoProduto = CStr(Reader(1))
            Mapa.PrecoDeVenda = CDbl(Reader(2))
            Mapa.MetodoDeCusteio = CStr(Reader(3))
            Mapa.CodigoProdutoManual = CStr(Reader(4))
            Mapa.EstoqueExistente = CInt(Reader(5))
            Mapa.DataExpiracao = CDate(Reader(6))
            Mapa.EstoqueExistenteTexto = CStr(Mapa.EstoqueExistente & " Un")
            Mapa.DataExpiracaoTexto = Converter.FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(Mapa.DataExpiracao)
            Dim DiasQueFaltam = CInt(DateDiff(DateInterval.Day, Now.Date, Mapa.DataExpiracao))
            ' A positive difference means not yet expired. Zero or less means the expiry date is
            ' today or earlier, so the row is reported as "Expirado" in red.
            If DiasQueFaltam > 0 Then
                Mapa.Diasrestantes = DiasQueFaltam
                Mapa.EstadoDoProduto = "Quase"
                ' Compares against half the window as a Double. With 10 days, 7 remaining gives
                ' Green, while 5 or 3 remaining give Purple, since 5 > 5.0 is false.
                If DiasQueFaltam > DisadePreVencimento50 / 2 Then
                    Mapa.CorDoEstado = "Green"
                Else
                    Mapa.CorDoEstado = "Purple"
                End If
            Else
                Mapa.Diasrestantes = 0
                Mapa.EstadoDoProduto = "Expirado"
                Mapa.CorDoEstado = "Red"
            End If
            ' Runs after the colour choice, so a False flag turns every status colour, including
            ' red, into black.
            If OMundoEhColorido50 = False Then
                Mapa.CorDoEstado = "Black"
            End If
            ' The observation simply mirrors the status text, either "Quase" or "Expirado".
            Mapa.ObservacaDoEstado = Mapa.EstadoDoProduto
            Mapa.PrecoDeVendaTexto = Converter.COLOCAR_NO_FORMATO_CLIENTE(Mapa.PrecoDeVenda, False, "AOA", 4)
            Mapa.NifdaEmpresa = Navegacao.NifDaEmpresa
            Mapa.EmailEmpresa = EmailDaEmpresa
            Mapa.TelefoneEmpresa = TelefonedaEmpresa
            Mapa.EnderecoEmpresa = EnderecodaSede
            Dim NIF = "NIF: " & Mapa.NifdaEmpresa & vbNewLine
            Dim ENDERECO = "ENDEREÇO: " & Mapa.EnderecoEmpresa & vbNewLine
            Dim EMAIL = "EMAIL: " & Mapa.EmailEmpresa & vbNewLine
            Dim TELEFONE = "TELEFONE: " & Mapa.TelefoneEmpresa
            Mapa.CabecalhoDoRelatorio = (NIF + ENDERECO + EMAIL + TELEFONE)
            'ASSINATURA(S)
            Mapa.NomeDoSenhorUtilizador = NomeFuncionarioLogado
            Mapa.NomeDeUsuario = UsernameLogado
            Mapa.AssinaturaDoResponsavel = UniversalForms.ChefeAssinateRESUMO.BUSCAR_UMA_ASSINATURA_COMPLETA(BUSCAR_STRING_DE_CONEXAO(), "GST")
            Mapa.NomeDoUtilizador = Mapa.AssinaturaDoResponsavel
            'TITULO
            Mapa.NomeEmpresa = UCase(Navegacao.NomeEmpresa)
            Mapa.TituloDoRelatorio = "LISTAGEM DE PRODUTOS"
            'NOME DO LOCAL DA EMISSAO
            Dim DiaAtualDoSistema = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Dim MesAtual = Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)
            Mapa.DataAssinatura = UCase(NomeProvincia) & ", AOS " & DiaAtualDoSistema & " DE " & MesAtual & " DE " & Now.Year
            'Infro de Publicidade
            Mapa.RodapePublicidadeJALNEVAN = "----"
            Mapa.FotoDados = "---"
            ListaFinal.Add(Mapa)

        End While
        ' Rows come out in designation order, numbered in the order they were read.
        Return ListaFinal
        Finally
            If Reader IsNot Nothing Then Reader.Close()
            AccessConnection.Close()
        End Try
    End Function
End Class
