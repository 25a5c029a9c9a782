''' <summary>
''' Builds the tax summary rows for a credit-note report from the detail lines of a counter-sale,
''' with one row for each tax code. Each row holds numeric values and their display text. The
''' Global* properties carry running newline-joined columns, so the last row in the list holds the
''' whole tax table. A sale code of "0", an empty code, or "VAZIO" in any letter case returns a
''' fixed one-row sample instead. The connection string comes from BUSCAR_STRING_DE_CONEXAO, and tax
''' names come from Imposto.
''' </summary>
Public Class NotaCreditoQuadroIvaRELATORIO

      ''' <summary>
      ''' Set from the row counter, converted with a requested length of 2.
      ''' </summary>
      Public Property NumeroOrdem As String
      Public Property CodigoDoImposto As String
      Public Property NomeDoImposto As String
      Public Property TaxaDoImposto As String
      Public Property TaxaDoImpostoTexto As String
      Public Property IncidenciaDoImposto As Double
      Public Property IncidenciaDoImpostoTexto As String
      Public Property ValorDoImposto As Double
      Public Property ValorDoImpostoTexto As String

      ''' <summary>
      ''' Cumulative columns: row n holds the values of rows 1 through n, separated by vbNewLine.
      ''' </summary>
      Public Property GlobalDesignacoes As String
      Public Property GlobalTaxas As String
      Public Property GlobalIncidencias As String
      Public Property GlobalValores As String

      Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(ByVal Codigo_da_Venda50 As String) As List(Of NotaCreditoQuadroIvaRELATORIO)

            Dim Lista As New List(Of NotaCreditoQuadroIvaRELATORIO)

            ' A Nothing code also takes the sample branch, because VB string comparison treats
            ' Nothing as "" and UCase(Nothing) returns "".
            If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then

                  Dim imposto As New Imposto(BUSCAR_STRING_DE_CONEXAO)

                  Dim MyConexao As New OleDb.OleDbConnection
                  Dim MyComando As New OleDb.OleDbCommand

                  MyConexao.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
                  MyConexao.Open()
                  ' Detail lines are grouped by tax code, and MIN picks one rate per code. Each
                  ' sum multiplies a per-unit price, tax or discount by Quantidade. Reader columns
                  ' 0 to 4 follow this select order.
                  MyComando.CommandText = "SELECT " & "CodigoDoImposto, " & "MIN(TaxaDoImpostoDeConsumo), " & "SUM(PrecoUnitario * Quantidade), " & "SUM(ImpostoDeConsumo * Quantidade), " & "SUM(ValorDesconto * Quantidade)" & " FROM tb03DetalheContraVendaMercadorias" & " WHERE CodigoContraVenda = ?" & " Group by CodigoDoImposto" & ""
                  ' OleDb binds parameters by position to the "?" placeholder, so only the order
                  ' of Add calls matters, not the name.
                  MyComando.Parameters.AddWithValue("@CodigoContraVenda", Codigo_da_Venda50)

                  MyComando.CommandType = CommandType.Text
                  MyComando.Connection = MyConexao

                  Dim MyReader As OleDb.OleDbDataReader
                  MyReader = MyComando.ExecuteReader

                  Dim Contador As Integer = 0

                  Dim TEXTO_DESIGNACOES As String = ""
                  Dim TEXTO_TAXA_IMPOSTO As String = ""
                  Dim TEXTO_INCIDENCIA_IMPOSTO As String = ""
                  Dim TEXTO_VALOR_IMPOSTO As String = ""

                  Do While MyReader.Read() = True

                        Contador += 1

                        Dim _CodigoDoImposto As String = CStr(MyReader.Item(0))
                        Dim _TaxaDoImposto As Double = CDbl(MyReader.Item(1))
                        Dim _Incidencia As Double = CDbl(MyReader.Item(2))
                        Dim _Imposto As Double = CDbl(MyReader.Item(3))
                        Dim _Desconto As Double = CDbl(MyReader.Item(4))

                        ' The taxable base is net of discount. With a gross of 10000 and a
                        ' discount of 0, the base is 10000.
                        Dim _Incidencia_Liquida As Double = _Incidencia - _Desconto

                        Dim _Model As New NotaCreditoQuadroIvaRELATORIO

                        ' The counter starts at 1 for the first group read, so rows are numbered
                        ' in reader order.
                        _Model.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contador, 2)
                        _Model.CodigoDoImposto = _CodigoDoImposto
                        _Model.NomeDoImposto = imposto.BUSCAR_NOME_POR_CODIGO_AGT(_CodigoDoImposto)
                        _Model.IncidenciaDoImposto = _Incidencia_Liquida
                        ' "#,###.00" uses the current culture's separators. Where thousands are
                        ' grouped with a plain space, that space becomes a dot, so 12345.5 shows
                        ' as "12 345,50" and then "12.345,50".
                        _Model.IncidenciaDoImpostoTexto = _Model.IncidenciaDoImposto.ToString("#,###.00").Replace(" ", ".")
                        _Model.TaxaDoImposto = CStr(_TaxaDoImposto)
                        _Model.TaxaDoImpostoTexto = _TaxaDoImposto.ToString("#,###.00").Replace(" ", ".")
                        _Model.ValorDoImposto = _Imposto
                        _Model.ValorDoImpostoTexto = _Model.ValorDoImposto.ToString("#,###.00").Replace(" ", ".")

                        ' "#,###.00" writes no integer digit for zero, giving only a decimal
                        ' separator and "00". Zero rates and zero tax are therefore forced to
                        ' "0,00".
                        If _TaxaDoImposto = 0 Then _Model.TaxaDoImpostoTexto = "0,00"
                        If _Imposto = 0 Then _Model.ValorDoImpostoTexto = "0,00"

                        Dim NOVA_LINHA As String = ""

                        ' The newline is added only after the first designation is in the text.
                        ' The check is made on designations alone, but the same separator goes
                        ' into all four columns so their lines stay aligned.
                        If TEXTO_DESIGNACOES.Length > 1 Then
                              NOVA_LINHA = vbNewLine
                        End If

                        TEXTO_DESIGNACOES = TEXTO_DESIGNACOES & NOVA_LINHA & _Model.NomeDoImposto
                        TEXTO_TAXA_IMPOSTO = TEXTO_TAXA_IMPOSTO & NOVA_LINHA & _Model.TaxaDoImpostoTexto
                        TEXTO_INCIDENCIA_IMPOSTO = TEXTO_INCIDENCIA_IMPOSTO & NOVA_LINHA & _Model.IncidenciaDoImpostoTexto
                        TEXTO_VALOR_IMPOSTO = TEXTO_VALOR_IMPOSTO & NOVA_LINHA & _Model.ValorDoImpostoTexto

                        ' Each row gets a snapshot of the columns so far. Only the final row
                        ' carries every tax line.
                        _Model.GlobalDesignacoes = TEXTO_DESIGNACOES
                        _Model.GlobalTaxas = TEXTO_TAXA_IMPOSTO
                        _Model.GlobalIncidencias = TEXTO_INCIDENCIA_IMPOSTO
                        _Model.GlobalValores = TEXTO_VALOR_IMPOSTO

                        Lista.Add(_Model)

                  Loop

                  ' The connection is closed after the loop, once every group has been read into
                  ' the list.
                  MyConexao.Close()

                  Return Lista

            Else
                  Dim Lista_Teste As New List(Of NotaCreditoQuadroIvaRELATORIO)
                  ' Codes that mark no real sale get sample data instead of a database query.
                  Lista_Teste = LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE(Codigo_da_Venda50)
                  Return Lista_Teste
            End If

      End Function

      ''' <summary>
      ''' Returns one fixed row (code "0", rate 5, base 10000, tax 500, no discount) formatted by
      ''' the same steps as the database path. Under space-grouping, its texts come out as "5,00",
      ''' "10.000,00" and "500,00".
      ''' </summary>
      Private Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE(ByVal Codigo_da_Venda50 As String) As List(Of NotaCreditoQuadroIvaRELATORIO)

            Dim imposto As New Imposto(BUSCAR_STRING_DE_CONEXAO)

            Dim Lista As New List(Of NotaCreditoQuadroIvaRELATORIO)
            Dim Contador As Integer = 0

            Dim TEXTO_DESIGNACOES As String = ""
            Dim TEXTO_TAXA_IMPOSTO As String = ""
            Dim TEXTO_INCIDENCIA_IMPOSTO As String = ""
            Dim TEXTO_VALOR_IMPOSTO As String = ""

            ' Contador goes from 0 to 1 on the first pass, so the loop runs exactly once.
            Do While Contador < 1

                  Contador += 1

                  Dim _CodigoDoImposto As String = "0"
                  Dim _TaxaDoImposto As Double = 5
                  Dim _Incidencia As Double = 10000
                  Dim _Imposto As Double = 500
                  Dim _Desconto As Double = 0

                  Dim _Incidencia_Liquida As Double = _Incidencia - _Desconto

                  Dim _Model As New NotaCreditoQuadroIvaRELATORIO

                  _Model.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Contador, 2)
                  _Model.CodigoDoImposto = _CodigoDoImposto
                  ' The name is fixed here rather than looked up by code, so the sample needs no
                  ' tax data.
                  _Model.NomeDoImposto = "IVA - Taxa reduzida"
                  _Model.IncidenciaDoImposto = _Incidencia_Liquida
                  _Model.IncidenciaDoImpostoTexto = _Model.IncidenciaDoImposto.ToString("#,###.00").Replace(" ", ".")
                  _Model.TaxaDoImposto = CStr(_TaxaDoImposto)
                  _Model.TaxaDoImpostoTexto = _TaxaDoImposto.ToString("#,###.00").Replace(" ", ".")
                  _Model.ValorDoImposto = _Imposto
                  _Model.ValorDoImpostoTexto = _Model.ValorDoImposto.ToString("#,###.00").Replace(" ", ".")

                  ' Same zero overrides as the database path; with rate 5 and tax 500, neither one
                  ' applies.
                  If _TaxaDoImposto = 0 Then _Model.TaxaDoImpostoTexto = "0,00"
                  If _Imposto = 0 Then _Model.ValorDoImpostoTexto = "0,00"

                  Dim NOVA_LINHA As String = ""

                  If TEXTO_DESIGNACOES.Length > 1 Then
                        NOVA_LINHA = vbNewLine
                  End If

                  TEXTO_DESIGNACOES = TEXTO_DESIGNACOES & NOVA_LINHA & _Model.NomeDoImposto
                  TEXTO_TAXA_IMPOSTO = TEXTO_TAXA_IMPOSTO & NOVA_LINHA & _Model.TaxaDoImpostoTexto
                  TEXTO_INCIDENCIA_IMPOSTO = TEXTO_INCIDENCIA_IMPOSTO & NOVA_LINHA & _Model.IncidenciaDoImpostoTexto
                  TEXTO_VALOR_IMPOSTO = TEXTO_VALOR_IMPOSTO & NOVA_LINHA & _Model.ValorDoImpostoTexto

                  ' With a single row, the Global columns equal that row's own texts, with no
                  ' newlines.
                  _Model.GlobalDesignacoes = TEXTO_DESIGNACOES
                  _Model.GlobalTaxas = TEXTO_TAXA_IMPOSTO
                  _Model.GlobalIncidencias = TEXTO_INCIDENCIA_IMPOSTO
                  _Model.GlobalValores = TEXTO_VALOR_IMPOSTO

                  Lista.Add(_Model)

            Loop

            Return Lista

      End Function

End Class
