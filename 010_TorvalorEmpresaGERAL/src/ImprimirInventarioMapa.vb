' Builds the rows of a report that lists every inventory record. Each row carries one inventory's
' counts, dates and execution rate, plus the same company header, footer, signer and signature
' line. The constructor stores a connection string. LISTAR_VENDAS_DESTE_USUARIO_DURANTE_UM_PERIODO
' opens an OleDb connection with that string, reads tb03Inventarios and creates one instance per
' record, passing the same string on. Company data and the signer are fetched once before the loop
' and copied into every row, and the Finally block closes the reader and connection whether the
' list is returned or an error is raised.
Imports Torvalor.JalviZa
Imports Torvalor.JalviZa.ChefeAssinateRESUMO


''' <summary>
''' Each instance is one report row. The instance used to call the listing function only needs its
''' connection string; the rows holding data are the ones it creates.
''' </summary>
Public Class ImprimirInventarioMapa
    Public Property Numeracao As String
    Public Property CodigoInventario As String
    Public Property TotalDeProdutos As Integer
    Public Property TotalSeleccionados As Integer
    Public Property TotalNaoSeleccionados As Integer
    Public Property TotalInventariados As Integer
    Public Property TotalNaoInventariado As Integer
    Public Property TotalDeErros As Integer
    Public Property DataRegisto As String
    Public Property NOmeDoAno As String
    Public Property NomeDoMes As String
    Public Property NomeDeUsuario As String
    Public Property FoiConfirmado As Boolean
    Public Property NomeDoUsuario As String
    Public Property TituloDoRelatorio As String
    Public Property NomeDoResponsavel As String
    Public Property NomeDaEmpresa As String
    Public Property DataAssinatura As String
    Public Property NomeDoInventario As String
    Public Property CaminhoLogo1 As String
    Public Property ActividadeDaEmpresa As String
    Public Property NIFDaEmpresa As String
    Public Property TelefoneEmpresa As String
    Public Property CabecalhoDoRelatorio As String
    Public Property RodapePublicidadeJALNEVAN As String
    Public Property Historio As String
    Public Property TaxaDeExecussao As Double
    Public Property TaxaDeExecussaoTexto As String
    Public Property NomeDoAssinante As String


    ''' <summary>
    ''' Used by the listing function, which also hands it to EmpresaResumida, to the signature
    ''' lookup and to each row it creates.
    ''' </summary>
    Private Property StringDeConexao As String


    Public Sub New(String_de_conexao_local50 As String)
        StringDeConexao = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Neither parameter filters the query. The first is copied into NomeDoUsuario and the second
    ''' into CaminhoLogo1 on every row.
    ''' </summary>
    Public Function LISTAR_VENDAS_DESTE_USUARIO_DURANTE_UM_PERIODO(NomeDoutilizador50 As String, CaminhoFoto50 As String) As List(Of ImprimirInventarioMapa)
        Dim _EmpresaResumida As New EmpresaResumida(StringDeConexao)
        ' Looked up once with the code "DCO", so every row shows the same signer.
        Dim Assinante As String = BUSCAR_UMA_ASSINATURA_COMPLETA(StringDeConexao, "DCO")
        Dim ConexaoX As New OleDb.OleDbConnection
        Dim ComandoX As New OleDb.OleDbCommand
        Dim Resultado As OleDb.OleDbDataReader = Nothing

        ConexaoX.ConnectionString = StringDeConexao
        ' Open runs before Try, so if it throws, the Finally block is never reached.
        ConexaoX.Open()
        Try


        ' Because this is left empty, the query has no WHERE clause and every inventory record is
        ' returned.
        Dim Condicao_Where As String = ""
        '******** CAMPOS DA TABELA INVENTARIOS *************
        Dim Campos_principais As String = "CodigoInventario, Descricao, DataRegisto, Username, AnoFiscal,"
        Dim Campos_Secundarios As String = "CodigoMes, Historico, TotalDeProdutos, TotalDeErros, Confirmado, TaxaDeExecussao"
        ' The first string ends with a comma, so plain concatenation yields a valid list of eleven
        ' columns. The reader indexes 0 to 10 below follow this order, so adding or moving a
        ' column means renumbering them.
        Dim campos As String = Campos_principais + Campos_Secundarios

        Dim Sql As String = "SELECT " & campos & " FROM tb03Inventarios" & Condicao_Where & ""

        ComandoX.CommandText = Sql
        ComandoX.CommandType = CommandType.Text
        ComandoX.Connection = ConexaoX
        Resultado = ComandoX.ExecuteReader

        Dim ValorEquivalente As Double = 0
        Dim TotalDeEquivalencia As Double = 0
        Dim ValorEmMoeda As Double = 0

        Dim ListaImprimirInventarioMapa As New List(Of ImprimirInventarioMapa)
        Dim Contador As Integer = 0

        While Resultado.Read()
            ' Incremented before use, so the first record gets 1, the second 2, and so on. The
            ' number is passed with length 3 to build Numeracao.
            Contador = Contador + 1
            Dim NovoImprimirInventarioMapa As New ImprimirInventarioMapa(StringDeConexao)
            NovoImprimirInventarioMapa.Numeracao = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contador, 3)
            NovoImprimirInventarioMapa.CodigoInventario = Resultado.Item(0)
            NovoImprimirInventarioMapa.NomeDoInventario = Resultado.Item(1)

            ' DataRegisto is checked for DBNull: a missing date prints as today. A present
            ' value goes through ToString and is converted back to Date implicitly, which depends
            ' on the current culture.
            Dim _DataRegisto As Date = If(IsDBNull(Resultado.Item("DataRegisto")) = True, Now.Date, Resultado.Item("DataRegisto").ToString)
            ' Columns 3 to 5 and 7 to 10 are assigned without a DBNull check, so those columns
            ' must hold values for the row to load. The implicit conversions from Object rely on
            ' Option Strict being off.
            NovoImprimirInventarioMapa.NomeDeUsuario = Resultado.Item(3)
            NovoImprimirInventarioMapa.NOmeDoAno = Resultado.Item(4)
            NovoImprimirInventarioMapa.NomeDoMes = Resultado.Item(5)
            ' Historico alone goes through ToString, so a DBNull there becomes an empty string
            ' instead of failing.
            NovoImprimirInventarioMapa.Historio = Resultado.Item(6).ToString
            NovoImprimirInventarioMapa.TotalDeProdutos = Resultado.Item(7)
            NovoImprimirInventarioMapa.TotalDeErros = Resultado.Item(8)
            NovoImprimirInventarioMapa.FoiConfirmado = Resultado.Item(9)
            NovoImprimirInventarioMapa.TaxaDeExecussao = Resultado.Item(10)


            NovoImprimirInventarioMapa.DataRegisto = FORMATAR_DATA_DD_MM_AAAA_SEPARADOR_TRACO(_DataRegisto)
            ' TaxaDeExecussao keeps the raw number, while the text version is formatted for
            ' printing with "%" and 4 as arguments.
            NovoImprimirInventarioMapa.TaxaDeExecussaoTexto = COLOCAR_NO_FORMATO_CLIENTE(NovoImprimirInventarioMapa.TaxaDeExecussao, True, "%", 4)
            NovoImprimirInventarioMapa.CaminhoLogo1 = CaminhoFoto50
            ' These header, footer and company fields repeat on every row, because
            ' _EmpresaResumida was built once before the loop.
            NovoImprimirInventarioMapa.CabecalhoDoRelatorio = ClasseAgora.CRIAR_CABECALHO_EMPRESA(_EmpresaResumida.Contribuinte, _EmpresaResumida.Endereco, _EmpresaResumida.Telefones, _EmpresaResumida.Email)
            NovoImprimirInventarioMapa.RodapePublicidadeJALNEVAN = ClasseAgora.PublicidadeJALNEVAN()
            NovoImprimirInventarioMapa.NomeDoUsuario = NomeDoutilizador50
            NovoImprimirInventarioMapa.NomeDoResponsavel = UCase(_EmpresaResumida.Gerente)
            NovoImprimirInventarioMapa.NIFDaEmpresa = _EmpresaResumida.Contribuinte
            NovoImprimirInventarioMapa.NomeDaEmpresa = UCase(_EmpresaResumida.Designacao)
            NovoImprimirInventarioMapa.TelefoneEmpresa = _EmpresaResumida.Telefone1
            NovoImprimirInventarioMapa.NomeDoAssinante = Assinante
            NovoImprimirInventarioMapa.TituloDoRelatorio = "ISTÓRICO DE REALIZAÇÃO DE INVENTÁRIOS"
            NovoImprimirInventarioMapa.ActividadeDaEmpresa = _EmpresaResumida.Actividade

            ' The signature line uses today's date rather than the record's DataRegisto, in the
            ' form PROVINCE, AOS day DE month DE year.
            Dim StringDia As String = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now.Day, 2)
            Dim StringMes As String = Soldevan.BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)
            NovoImprimirInventarioMapa.DataAssinatura = UCase(_EmpresaResumida.Provincia) & ", AOS " & StringDia & " DE " & StringMes & " DE " & Now.Year


            ListaImprimirInventarioMapa.Add(NovoImprimirInventarioMapa)
        End While

        ' An empty table yields an empty list, not Nothing.
        Return ListaImprimirInventarioMapa
        Finally
            ' Resultado starts as Nothing, so this check covers a failure before or inside
            ' ExecuteReader. Once Try is entered, the connection is closed in every case.
            If Resultado IsNot Nothing Then Resultado.Close()
            ConexaoX.Close()
        End Try
    End Function

End Class
