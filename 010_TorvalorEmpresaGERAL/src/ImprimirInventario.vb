' Builds the printable rows for one stock inventory, reading its items from
' tb03ProdutosDoInventario through OleDb and returning one ImprimirInventario per item. Each row
' carries its item data, and also repeats the same company, heading, footer, signer and
' signing-date fields. LISTAR_VENDAS_DESTE_USUARIO_DURANTE_UM_PERIODO needs an instance built with
' a connection string, and each row it creates gets that same string. Modelo50 decides whether the
' rows form a final inventory with signed quantity changes (value 2) or a pre-inventory count
' sheet (any other value).
Imports System.Data.OleDb
Imports Torvalor.JalviZa.Converter
Imports Torvalor.JalviZa.ChefeAssinateRESUMO
Imports Torvalor.JalviZa.Numeros
Imports Torvalor.JalviZa.Soldevan

Public Class ImprimirInventario
    ''' <summary>
    ''' Running row number of the item within the result, starting at 1, formatted to length 3.
    ''' </summary>
    Public Property Numeracao As String
    Public Property CodigoInventario As String
    Public Property CodigoItemDoInventario As String
    Public Property CodigoProduto As String
    Public Property CodigoProdutoManual As String
    Public Property NomeProduto As String
    Public Property NomeDoUtilizador As String
    Public Property QuantidadeAntiga As Integer
    ''' <summary>
    ''' Signed change read from QuantidadeAlterada; its sign decides TipoOperacao and CorDaOperacao
    ''' when Modelo50 is 2.
    ''' </summary>
    Public Property QuantidadeDiminuida As Integer
    Public Property QuantidadeNova As Integer
    ''' <summary>
    ''' Change as text with an explicit sign. It is set only when Modelo50 is 2.
    ''' </summary>
    Public Property TipoOperacao As String
    Public Property DataHoraConfirmacao As String
    Public Property DataHoraConfirmacaoTexto As String
    Public Property UsernameConfirmacao As String
    Public Property UsernameRegisto As String
    Public Property PrecoCompra As Double
    Public Property PrecoCompraTexto As String
    Public Property DataExpiracao As String
    Public Property DataExpiracaoTexto As String
    Public Property NomeDeUsuario As String
    Public Property NomeFuncionarioAtendente As String
    Public Property TituloDoRelatorio As String
    Public Property NomeDoResponsavel As String
    Public Property DataAssinatura As String
    Public Property Confirmada As Boolean
    Public Property Foto As String
    Public Property ActividadeDaEmpresa As String
    Public Property NomeDaEmpresa As String
    Public Property NIFDaEmpresa As String
    Public Property TelefoneEmpresa As String
    Public Property CabecalhoDoRelatorio As String
    Public Property RodapePublicidadeJALNEVAN As String
    Public Property NomeDoAssinante As String
    Public Property Observacao As String
    ''' <summary>
    ''' Set by the constructor and passed on to every row the listing creates.
    ''' </summary>
    Private Property StringDeConexao As String
    ''' <summary>
    ''' "Blue" or "Red", set alongside TipoOperacao. It is private, so only code in this class reads
    ''' it.
    ''' </summary>
    Private Property CorDaOperacao As String

    Public Sub New(String_de_conexao_local50 As String)
        Me.StringDeConexao = String_de_conexao_local50
    End Sub
    'Listar os itens do inventário : Não apagar, está em funcionamento
    Public Function LISTAR_VENDAS_DESTE_USUARIO_DURANTE_UM_PERIODO(ByVal IdInventario50 As String, ByVal CaminhoLogo50 As String, _
                                                                   ByVal NomeDoUtilizador50 As String, ByVal Modelo50 As Integer,
                                                                   ByVal EsconderNaoAlterados50 As Boolean) As List(Of ImprimirInventario)
        ' Company data and the signer name are fetched once here, then copied onto every row in
        ' the loop.
        Dim LocalEmpresa As New EmpresaResumida(StringDeConexao)
        Dim NomeDoAssinante As String = BUSCAR_UMA_ASSINATURA_COMPLETA(StringDeConexao, "DCO")
        Dim Caixa As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Linha As OleDbDataReader = Nothing
        Caixa.ConnectionString = StringDeConexao
        ' The connection is opened before the Try, so a failed Open leaves nothing for the Finally
        ' to close.
        Caixa.Open()
        Try
        Dim Where As String = " WHERE CodigoInventario = ?"
        ' When EsconderNaoAlterados50 is set, only rows with Confirmado = True are returned.
        If EsconderNaoAlterados50 Then
            Where = " WHERE CodigoInventario = ? AND Confirmado = True"
        End If
        ' Coluna01 and Coluna02 end in commas because the three pieces are joined with no
        ' separator.
        Dim Coluna01 As String = "CodigoInventario, CodigoProduto, CodigoItemInventario, NomeProduto,"
        Dim Coluna02 As String = "EstoqueAnterior,QuantidadeAlterada, EstoqueActual, Confirmado,"
        Dim Coluna03 As String = "DataHoraConfirmacao, UsernameConfirmacao, PrecoDeCompra, DataExpiracao, CodigoManual"
        Dim Coluna As String = Coluna01 & Coluna02 & Coluna03
        Dim Sql As String = "SELECT " & Coluna & " FROM tb03ProdutosDoInventario" & Where & ""
        Comando.CommandText() = Sql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Caixa
        ' OleDb binds "?" markers by position, so the parameter name is not used. A Nothing id
        ' becomes "", which matches no inventory, so the result is an empty list.
        Comando.Parameters.AddWithValue("@CodigoInventario", If(IdInventario50, ""))
        Linha = Comando.ExecuteReader()
        Dim ListaDeItensDoinventario As New List(Of ImprimirInventario)
        Dim Contador90 As Integer = 0
        Do While Linha.Read()
            Contador90 += 1
            Dim ProdutoNoInventario As New ImprimirInventario(StringDeConexao)
            ProdutoNoInventario.Numeracao = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contador90, 3)
            ' Positional reads follow the SELECT column order, so reordering the column strings
            ' shifts every field. These columns are converted implicitly; only CodigoManual has a
            ' DBNull fallback.
            ProdutoNoInventario.CodigoInventario = Linha.Item(0)
            ProdutoNoInventario.CodigoProduto = Linha.Item(1)
            ProdutoNoInventario.CodigoItemDoInventario = Linha.Item(2)
            ProdutoNoInventario.NomeProduto = Linha.Item(3)
            ProdutoNoInventario.QuantidadeAntiga = Linha.Item(4)
            ProdutoNoInventario.QuantidadeDiminuida = Linha.Item(5)
            ProdutoNoInventario.QuantidadeNova = Linha.Item(6)
            ProdutoNoInventario.Confirmada = Linha.Item(7)
            ProdutoNoInventario.DataHoraConfirmacao = Linha.Item(8)
            ProdutoNoInventario.UsernameConfirmacao = Linha.Item(9)
            ProdutoNoInventario.PrecoCompra = Linha.Item(10)
            ProdutoNoInventario.DataExpiracao = Linha.Item(11)
            ' CodigoManual is read by name. When it is DBNull, the product code is shown instead.
            Dim CodigoManual As String = If(IsDBNull(Linha.Item("CodigoManual")), ProdutoNoInventario.CodigoProduto, Linha.Item("CodigoManual").ToString())
            ProdutoNoInventario.CodigoProdutoManual = CodigoManual
            ProdutoNoInventario.DataHoraConfirmacaoTexto = ProdutoNoInventario.DataHoraConfirmacao
            ProdutoNoInventario.UsernameRegisto = ProdutoNoInventario.UsernameConfirmacao
            ' PrecoCompra is kept as a number, and its display text comes from
            ' COLOCAR_NO_FORMATO_CLIENTE.
            ProdutoNoInventario.PrecoCompraTexto = COLOCAR_NO_FORMATO_CLIENTE(ProdutoNoInventario.PrecoCompra, False, "AOA", 4)
            ProdutoNoInventario.DataExpiracaoTexto = ProdutoNoInventario.DataExpiracao
            ProdutoNoInventario.Foto = CaminhoLogo50
            ' The header and footer builders run once per row, unlike the company lookup before
            ' the loop.
            ProdutoNoInventario.CabecalhoDoRelatorio = CRIAR_CABECALHO_EMPRESA(LocalEmpresa.Contribuinte, LocalEmpresa.Endereco, LocalEmpresa.Telefones, LocalEmpresa.Email)
            ProdutoNoInventario.RodapePublicidadeJALNEVAN = PublicidadeJALNEVAN()
            ProdutoNoInventario.NomeFuncionarioAtendente = NomeDoUtilizador50
            ProdutoNoInventario.NomeDoResponsavel = UCase(LocalEmpresa.Gerente)
            ProdutoNoInventario.NIFDaEmpresa = LocalEmpresa.Contribuinte
            ProdutoNoInventario.NomeDaEmpresa = UCase(LocalEmpresa.Designacao)
            ProdutoNoInventario.TelefoneEmpresa = LocalEmpresa.Telefone1
            ProdutoNoInventario.NomeDoAssinante = NomeDoAssinante
            If Modelo50 = 2 Then
                ProdutoNoInventario.TituloDoRelatorio = "INVENTÁRIO DE STOCK [Nº " & ProdutoNoInventario.CodigoInventario & "]"
                ProdutoNoInventario.Observacao = ""
                ' A negative value becomes a plus. For example, -5 gives "Blue" and "+5", 3 gives
                ' "Red" and "-3", and 0 falls to the Else branch and gives "Red" and "-0".
                If ProdutoNoInventario.QuantidadeDiminuida < 0 Then
                    ProdutoNoInventario.CorDaOperacao = "Blue"
                    Dim OperacaoPositiva As Integer = -1 * ProdutoNoInventario.QuantidadeDiminuida
                    ProdutoNoInventario.TipoOperacao = "+" & OperacaoPositiva
                Else
                    ProdutoNoInventario.CorDaOperacao = "Red"
                    ProdutoNoInventario.TipoOperacao = "-" & ProdutoNoInventario.QuantidadeDiminuida
                End If
            Else
                ProdutoNoInventario.TituloDoRelatorio = "PRÉ-INVENTÁRIO DE STOCK [Nº " & ProdutoNoInventario.CodigoInventario & "]"
                ' In the pre-inventory model, TipoOperacao and CorDaOperacao stay unset, and the
                ' note asks for a manual count.
                ProdutoNoInventario.Observacao = "OBS: Use este documento para fazer a contagem manual no seu armazém e servirá de quia para o inventário no sistema."
            End If
            ProdutoNoInventario.ActividadeDaEmpresa = LocalEmpresa.Actividade
            ' The signing date uses Now for each row, so rows built around midnight could differ.
            ' The day is padded to length 2 and the month name comes from
            ' BUSCAR_NOME_APARTIR_DO_NUMERO.
            Dim DiaPorExtenso As String = Torvalor.JalviZa.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Now.Day, 2)
            Dim MesPorExtenso As String = BUSCAR_NOME_APARTIR_DO_NUMERO(Now.Month)
            ProdutoNoInventario.DataAssinatura = UCase(LocalEmpresa.Provincia) & ", AOS " & DiaPorExtenso & " DE " & MesPorExtenso & " DE " & Now.Year
            ListaDeItensDoinventario.Add(ProdutoNoInventario)
        Loop
        Return ListaDeItensDoinventario
        Finally
            ' The reader is closed before its connection. Linha stays Nothing if ExecuteReader
            ' throws.
            If Linha IsNot Nothing Then Linha.Close()
            Caixa.Close()
        End Try
    End Function
End Class
