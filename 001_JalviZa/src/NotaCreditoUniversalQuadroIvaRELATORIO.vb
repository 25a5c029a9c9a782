' Builds the tax summary rows for a credit-note report, one row per tax code of a given sale. The
' main method groups the lines of tb03DetalheContraVendaMercadorias by CodigoDoImposto, derives
' the taxable base as gross minus discounts, looks up each tax name through Imposto and formats
' the amounts as text. Each row also gets newline-joined running columns of every row so far, so
' the last row holds the whole table. When the sale code is "0", empty or "VAZIO", the test method
' supplies one fixed row instead.
Imports System.Data.OleDb
Imports Torvalor

Public Class NotaCreditoUniversalQuadroIvaRELATORIO

    Public Property NumeroOrdem As String
    Public Property CodigoDoImposto As String
    Public Property NomeDoImposto As String
    Public Property TaxaDoImposto As String
    Public Property TaxaDoImpostoTexto As String
    Public Property IncidenciaDoImposto As Double
    Public Property IncidenciaDoImpostoTexto As String
    Public Property ValorDoImposto As Double
    Public Property ValorDoImpostoTexto As String
    Public Property GlobalDesignacoes As String
    Public Property GlobalTaxas As String
    Public Property GlobalIncidencias As String
    Public Property GlobalValores As String
    ''' <summary>
    ''' These three summary properties keep their placeholder defaults, because neither method in
    ''' this class assigns them.
    ''' </summary>
    Public Property TodasTaxasResumo As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodasIncidencias As String = "xxxxxxxxxxxxxxxxxxx"
    Public Property TodosValores As String = "xxxxxxxxxxxxxxxxxxx"

    ''' <summary>
    ''' Returns one row per tax code of the sale, numbered in reader order. Rows carry both numeric
    ''' values and display text.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(Codigo_da_Venda50 As String) As List(Of NotaCreditoUniversalQuadroIvaRELATORIO)
        'INICIO -> CONSULTA EM tb03DetalheContraVendaMercadorias

        If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then
            ' One Imposto instance is created before the loop and reused for every tax-name
            ' lookup.
            Dim CLASSE_VAZIA As New Imposto(BUSCAR_STRING_DE_CONEXAO)

            Dim CONEXAO_COM_ACCESS_DB As New OleDb.OleDbConnection
            Dim COMANDO_SQL As New OleDbCommand
            CONEXAO_COM_ACCESS_DB.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            ' The connection is opened before the Try. From here on, the Finally block closes the
            ' reader and connection on every exit, including exceptions thrown while reading.
            CONEXAO_COM_ACCESS_DB.Open()
            Dim LEITOR_DE_ACCESDATABASE As OleDbDataReader = Nothing 'CLASSE QUE PERMITE LER A BASE DE DADOS (OBJECTO)
            Try

            ' Column order matters because the loop reads by index: 0 code, 1 rate, 2 gross (price
            ' × quantity), 3 tax (tax × quantity), 4 discount (discount × quantity). MIN picks a
            ' single rate per group, so a code with mixed rates shows the lowest one.
            Dim CAMPO_1 As String = "CodigoDoImposto, MIN(TaxaDoImpostoDeConsumo), SUM(PrecoUnitario * Quantidade), SUM(ImpostoDeConsumo * Quantidade), "
            Dim CAMPO_2 As String = "SUM(ValorDesconto * Quantidade)"

            Dim TODOS_CAMPOS As String = CAMPO_1 & CAMPO_2
            ' OleDb binds parameters by position to each ?, so the name given in AddWithValue is
            ' only a label.
            Dim CONDICAO_2 As String = " WHERE CodigoContraVenda = ?"
            Dim GROUP_BY_1 As String = " Group by CodigoDoImposto"
            Dim VALOR As String = "SELECT " & TODOS_CAMPOS & " FROM tb03DetalheContraVendaMercadorias" & CONDICAO_2 & GROUP_BY_1 & ""

            COMANDO_SQL.CommandText = VALOR 'PASSAR O ENDEREÇO DA TABELA
            COMANDO_SQL.CommandType = CommandType.Text
            COMANDO_SQL.Connection = CONEXAO_COM_ACCESS_DB
            COMANDO_SQL.Parameters.AddWithValue("@CodigoContraVenda", Codigo_da_Venda50)

            LEITOR_DE_ACCESDATABASE = COMANDO_SQL.ExecuteReader()

            Dim LISTARELATORIO_NOTACREDITO As New List(Of NotaCreditoUniversalQuadroIvaRELATORIO)

            Dim CONTADOR As Integer = 0

            Dim GlobalDesignacao As String = ""
            Dim TaxaDoImpostoGLOBAL As String = ""
            Dim TodasIncidencias As String = ""
            Dim ValorDoimpostoGlobal As String = ""

            'INICIO -> loop atraves do Leitor de Dados
            While (LEITOR_DE_ACCESDATABASE.Read = True)

                CONTADOR = CONTADOR + 1

                ' The fields are converted implicitly. A DBNull in any column, such as a SUM over
                ' only null values, fails the conversion and ends the call through Finally.
                Dim CodigoDoImpostoInterno As String = LEITOR_DE_ACCESDATABASE(0)
                Dim TaxaDoImpostoInterno As Double = LEITOR_DE_ACCESDATABASE(1)
                Dim PrecoUnitarioInterno As Double = LEITOR_DE_ACCESDATABASE(2)
                Dim ValorDoimpostoInterno As Double = LEITOR_DE_ACCESDATABASE(3)
                Dim ValorDoDescontoInterno As Double = LEITOR_DE_ACCESDATABASE(4)

                ' Example: two units at 5000 with a discount of 200 each give 10000 − 400 = 9600
                ' as the taxable base.
                Dim IncidenciaInterna As Double = PrecoUnitarioInterno - ValorDoDescontoInterno

                Dim NOTA_CREDITO As New NotaCreditoUniversalQuadroIvaRELATORIO
                ' CONTADOR is 1 for the first grouped row and rises by one per row read.
                NOTA_CREDITO.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(CONTADOR, 2)
                NOTA_CREDITO.CodigoDoImposto = CodigoDoImpostoInterno

                NOTA_CREDITO.NomeDoImposto = CLASSE_VAZIA.BUSCAR_NOME_POR_CODIGO_AGT(CodigoDoImpostoInterno)

                NOTA_CREDITO.IncidenciaDoImposto = IncidenciaInterna
                ' The format "#,###.00" groups thousands and keeps two decimals. Any plain space
                ' in the result is then turned into a dot.
                NOTA_CREDITO.IncidenciaDoImpostoTexto = NOTA_CREDITO.IncidenciaDoImposto.ToString("#,###.00").Replace(" ", ".")

                NOTA_CREDITO.TaxaDoImposto = TaxaDoImpostoInterno
                NOTA_CREDITO.TaxaDoImpostoTexto = TaxaDoImpostoInterno.ToString("#,###.00").Replace(" ", ".")

                NOTA_CREDITO.ValorDoImposto = ValorDoimpostoInterno
                NOTA_CREDITO.ValorDoImpostoTexto = NOTA_CREDITO.ValorDoImposto.ToString("#,###.00").Replace(" ", ".")

                ' The format "#,###.00" prints zero with no integer digit. Rate and tax text are
                ' therefore forced to "0,00" when their value is zero.
                If TaxaDoImpostoInterno = 0 Then NOTA_CREDITO.TaxaDoImpostoTexto = "0,00"
                If ValorDoimpostoInterno = 0 Then NOTA_CREDITO.ValorDoImpostoTexto = "0,00"

                Dim CONVERTER_LINHA As String = ""
                ' A line break is added only once the accumulated designations are longer than one
                ' character, so the first row starts without a separator. All four columns share
                ' the same separator choice and stay aligned line by line.
                If GlobalDesignacao.Length > 1 Then CONVERTER_LINHA = vbNewLine

                GlobalDesignacao = GlobalDesignacao & CONVERTER_LINHA & NOTA_CREDITO.NomeDoImposto
                TaxaDoImpostoGLOBAL = TaxaDoImpostoGLOBAL & CONVERTER_LINHA & NOTA_CREDITO.TaxaDoImpostoTexto
                TodasIncidencias = TodasIncidencias & CONVERTER_LINHA & NOTA_CREDITO.IncidenciaDoImpostoTexto
                ValorDoimpostoGlobal = ValorDoimpostoGlobal & CONVERTER_LINHA & NOTA_CREDITO.ValorDoImpostoTexto

                ' Each row keeps a snapshot of the running columns. Row 1 holds only its own
                ' values, row 2 holds rows 1 and 2, and so on, so only the last row has the
                ' complete table.
                NOTA_CREDITO.GlobalDesignacoes = GlobalDesignacao
                NOTA_CREDITO.GlobalTaxas = TaxaDoImpostoGLOBAL
                NOTA_CREDITO.GlobalIncidencias = TodasIncidencias
                NOTA_CREDITO.GlobalValores = ValorDoimpostoGlobal

                LISTARELATORIO_NOTACREDITO.Add(NOTA_CREDITO)

            End While
            ' This closes the connection early on the normal path. The Finally block closes it
            ' again, which OleDbConnection allows.
            CONEXAO_COM_ACCESS_DB.Close()

            ' FIM -> loop atraves do Leitor de Dados

            Return LISTARELATORIO_NOTACREDITO
            Finally
                If LEITOR_DE_ACCESDATABASE IsNot Nothing Then LEITOR_DE_ACCESDATABASE.Close()
                CONEXAO_COM_ACCESS_DB.Close()
            End Try

            'FIM -> CONSULTA EM tb03DetalheContraVendaMercadorias
        Else
            ' Fallback for a missing or placeholder sale code.
            Dim ListaTodosProdutos As New List(Of NotaCreditoUniversalQuadroIvaRELATORIO)
            ListaTodosProdutos = LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE()
            Return ListaTodosProdutos
        End If
    End Function



    ''' <summary>
    ''' Produces the same row shape as the query method, with one fixed reduced-rate row: code "0",
    ''' rate 5, base 10000 and tax 500, which is 5% of the base.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE() As List(Of NotaCreditoUniversalQuadroIvaRELATORIO)

        'INICIO -> LISTA DE TESTE
        Dim CLASSE_VAZIA As New Imposto(BUSCAR_STRING_DE_CONEXAO)

        Dim LISTARELATORIO_NOTACREDITO As New List(Of NotaCreditoUniversalQuadroIvaRELATORIO)

        Dim CONTADOR As Integer = 0

        Dim GlobalDesignacao As String = ""
        Dim TaxaDoImpostoGLOBAL As String = ""
        Dim TodasIncidencias As String = ""
        Dim ValorDoimpostoGlobal As String = ""

        ' With CONTADOR starting at 0, this loop body runs exactly once, so NumeroOrdem comes from
        ' 1.
        While (CONTADOR < 1)

            CONTADOR = CONTADOR + 1

            Dim CodigoDoImpostoInterno As String = "0"
            Dim TaxaDoImpostoInterno As Double = 5
            Dim PrecoUnitarioInterno As Double = 10000
            Dim ValorDoimpostoInterno As Double = 500
            Dim ValorDoDescontoInterno As Double = 0

            ' 10000 − 0 = 10000 is the taxable base. The 500 tax matches a 5% rate on that base.
            Dim IncidenciaInterna As Double = PrecoUnitarioInterno - ValorDoDescontoInterno

            Dim NOTA_CREDITO As New NotaCreditoUniversalQuadroIvaRELATORIO
            NOTA_CREDITO.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(CONTADOR, 2)
            NOTA_CREDITO.CodigoDoImposto = CodigoDoImpostoInterno

            ' The tax name is a fixed text here, not a lookup through Imposto.
            NOTA_CREDITO.NomeDoImposto = "IVA - Taxa reduzida"

            NOTA_CREDITO.IncidenciaDoImposto = IncidenciaInterna
            NOTA_CREDITO.IncidenciaDoImpostoTexto = NOTA_CREDITO.IncidenciaDoImposto.ToString("#,###.00").Replace(" ", ".")

            NOTA_CREDITO.TaxaDoImposto = TaxaDoImpostoInterno
            NOTA_CREDITO.TaxaDoImpostoTexto = TaxaDoImpostoInterno.ToString("#,###.00").Replace(" ", ".")

            NOTA_CREDITO.ValorDoImposto = ValorDoimpostoInterno
            NOTA_CREDITO.ValorDoImpostoTexto = NOTA_CREDITO.ValorDoImposto.ToString("#,###.00").Replace(" ", ".")

            If TaxaDoImpostoInterno = 0 Then NOTA_CREDITO.TaxaDoImpostoTexto = "0,00"
            If ValorDoimpostoInterno = 0 Then NOTA_CREDITO.ValorDoImpostoTexto = "0,00"

            Dim CONVERTER_LINHA As String = ""
            ' On the single pass GlobalDesignacao is still empty, so no line break is added and
            ' each Global field holds just this row's text.
            If GlobalDesignacao.Length > 1 Then CONVERTER_LINHA = vbNewLine

            GlobalDesignacao = GlobalDesignacao & CONVERTER_LINHA & NOTA_CREDITO.NomeDoImposto
            TaxaDoImpostoGLOBAL = TaxaDoImpostoGLOBAL & CONVERTER_LINHA & NOTA_CREDITO.TaxaDoImpostoTexto
            TodasIncidencias = TodasIncidencias & CONVERTER_LINHA & NOTA_CREDITO.IncidenciaDoImpostoTexto
            ValorDoimpostoGlobal = ValorDoimpostoGlobal & CONVERTER_LINHA & NOTA_CREDITO.ValorDoImpostoTexto

            NOTA_CREDITO.GlobalDesignacoes = GlobalDesignacao
            NOTA_CREDITO.GlobalTaxas = TaxaDoImpostoGLOBAL
            NOTA_CREDITO.GlobalIncidencias = TodasIncidencias
            NOTA_CREDITO.GlobalValores = ValorDoimpostoGlobal

            LISTARELATORIO_NOTACREDITO.Add(NOTA_CREDITO)

        End While
        ' FIM -> LISTA DE TESTE

        Return LISTARELATORIO_NOTACREDITO

    End Function

End Class
