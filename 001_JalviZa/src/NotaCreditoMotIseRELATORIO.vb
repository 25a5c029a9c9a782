' Builds the rows a credit-note report uses for VAT exemption reasons, driven by the shared
' Navegacao.Regime_do_IVA setting. Under "REGIME GERAL" the public method reads MotivoDaIsensao
' and CodigoMotivo for each detail line of the sale whose consumption tax rate is 0, giving one
' numbered row per line. Under any other regime it returns one row with an empty reason, marked
' "Sim"/True for the exclusion regime and carrying the setting's own text. Codes "0", empty or
' "VAZIO" go to a private method that builds the same shapes from fixed values without touching
' the database.
Imports System.Data.OleDb
Public Class NotaCreditoMotIseRELATORIO


    Property NumeroOrdem As String

    Property CodigoDoMotivo As String
    Property DescricaoDoMotivo As String
    Property ObservacaoDoRegimeDoIva As String
    Property EhRegimeDeExlusaoPT As String
    Property EhRegimeDeExlusaoEN As Boolean


    ''' <summary>
    ''' Under the general regime, the result is empty when no detail line of the sale has a zero
    ''' rate. Two zero-rate lines with the same reason give two rows with the same code, because
    ''' nothing merges them.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(Codigo_da_Venda50 As String) As List(Of NotaCreditoMotIseRELATORIO)

        ' A Nothing code compares equal to "" and so also goes to the sample method.
        If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then


            Dim Lista50 As New List(Of NotaCreditoMotIseRELATORIO)

            ' This comparison is exact and case-sensitive, while the sample method upper-cases the
            ' setting first. A value stored as "Regime Geral" therefore takes the single-row
            ' branch here but the general branch in the sample.
            If Navegacao.Regime_do_IVA = "REGIME GERAL" Then


                Dim Observacao_Regi_do_iva As String = ""

                Observacao_Regi_do_iva = Navegacao.Regime_do_IVA


                Dim ConexaoVendaUnica As New OleDbConnection
                Dim ConsultaSelectCodigo As New OleDbCommand

                ConexaoVendaUnica.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO
                ' Open runs before the Try, so only a successfully opened connection reaches the
                ' Finally.
                ConexaoVendaUnica.Open()
                Try

                ' Only lines whose tax rate equals 0 exactly are selected, which ties each row to
                ' an exempt product line.
                Dim where_traslacao As String = " WHERE TaxaDoImpostoDeConsumo = 0 and CodigoContraVenda = ?"
                Dim Colunas_que_quero As String = "MotivoDaIsensao, CodigoMotivo"
                Dim QueryCodigosVendasAssociadasNum_Documento = "SELECT " & Colunas_que_quero & " FROM tb03DetalheContraVendaMercadorias" & where_traslacao


                ConsultaSelectCodigo.CommandText = QueryCodigosVendasAssociadasNum_Documento & ""
                ConsultaSelectCodigo.Parameters.AddWithValue("?", Codigo_da_Venda50)
                ConsultaSelectCodigo.CommandType = CommandType.Text

                ConsultaSelectCodigo.Connection = ConexaoVendaUnica

                Dim Leitor_de_nome_de_colunas_Da_Tabela As OleDbDataReader
                Leitor_de_nome_de_colunas_Da_Tabela = ConsultaSelectCodigo.ExecuteReader

                Dim Aux50 As Integer = 0
                Dim ja_existe As Integer = 0
                While Leitor_de_nome_de_colunas_Da_Tabela.Read()


                    Aux50 = Aux50 + 1

                    Dim Temp_As_NotaCreditoMotIse As New NotaCreditoMotIseRELATORIO


                    ' The counter goes to the converter with a length of 3, so numbering here is
                    ' formatted differently from the plain "1" used in the single-row branch.
                    Temp_As_NotaCreditoMotIse.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Aux50, 3)

                    ' Reader items come back as Object. A NULL in either column yields DBNull,
                    ' which the implicit String conversion rejects by throwing; the Finally still
                    ' closes the connection.
                    Temp_As_NotaCreditoMotIse.DescricaoDoMotivo = Leitor_de_nome_de_colunas_Da_Tabela(0)
                    Temp_As_NotaCreditoMotIse.CodigoDoMotivo = Leitor_de_nome_de_colunas_Da_Tabela(1)

                    ja_existe = ja_existe + 1


                    ' Rows in this branch get the literal "Regime Geral" rather than the setting's
                    ' text, and default to exclusion "Não"/False.
                    Temp_As_NotaCreditoMotIse.ObservacaoDoRegimeDoIva = "Regime Geral"

                    Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoEN = False
                    Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoPT = "Não"

                    If ja_existe < 1 Then
                        Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoEN = True
                        Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoPT = "Sim"
                    End If

                    Lista50.Add(Temp_As_NotaCreditoMotIse)

                End While
                Finally
                ' Runs on every path out of the read loop, including exceptions from the
                ' conversions above.
                ConexaoVendaUnica.Close()
                End Try

            Else

                ' For any regime other than the general one, the sale code plays no part: a single
                ' fixed row is returned.
                Dim Temp_As_NotaCreditoMotIse As New NotaCreditoMotIseRELATORIO


                ' Integer 1 becomes the string "1" with no length formatting.
                Temp_As_NotaCreditoMotIse.NumeroOrdem = 1
                Temp_As_NotaCreditoMotIse.DescricaoDoMotivo = ""
                Temp_As_NotaCreditoMotIse.CodigoDoMotivo = ""

                Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoEN = True
                Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoPT = "Sim"

                ' The setting's text is copied verbatim, so the report shows whatever regime name
                ' is configured.
                Temp_As_NotaCreditoMotIse.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA

                Lista50.Add(Temp_As_NotaCreditoMotIse)

            End If

            Return Lista50

        Else

            Dim lista_de_detalhe_nome_da_coluan_recurso_Teste As New List(Of NotaCreditoMotIseRELATORIO)
            lista_de_detalhe_nome_da_coluan_recurso_Teste = LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE(Codigo_da_Venda50)

            Return lista_de_detalhe_nome_da_coluan_recurso_Teste

        End If


    End Function

    ''' <summary>
    ''' Builds sample exemption rows and ignores its argument. Under the general regime, compared in
    ''' upper case, it makes two identical rows with code M15. Otherwise it makes the same single
    ''' exclusion row as the real method.
    ''' </summary>
    Private Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE(Codigo_da_Venda50 As String) As List(Of NotaCreditoMotIseRELATORIO)


        Dim lista As New List(Of NotaCreditoMotIseRELATORIO)


        If UCase(Navegacao.Regime_do_IVA) = "REGIME GERAL" Then


            Dim Aux50 As Integer = 0
            Dim ja_existe As Integer = 0
            ' The counter is incremented before use, so the two rows are numbered from 1 and 2
            ' through the converter.
            While Aux50 < 2

                Aux50 = Aux50 + 1

                Dim Temp_As_NotaCreditoMotIse As New NotaCreditoMotIseRELATORIO


                Temp_As_NotaCreditoMotIse.NumeroOrdem = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Aux50, 3)

                Temp_As_NotaCreditoMotIse.DescricaoDoMotivo = "Isento nos termos da alínea f) do nº1 do artigo 12.º do CIVA"
                Temp_As_NotaCreditoMotIse.CodigoDoMotivo = "M15"

                ja_existe = ja_existe + 1


                Temp_As_NotaCreditoMotIse.ObservacaoDoRegimeDoIva = "Regime Geral"

                Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoEN = False
                Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoPT = "Não"

                If ja_existe < 1 Then
                    Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoEN = True
                    Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoPT = "Sim"
                End If

                lista.Add(Temp_As_NotaCreditoMotIse)


            End While

        Else

            Dim Temp_As_NotaCreditoMotIse As New NotaCreditoMotIseRELATORIO


            ' Same unformatted "1" as the real method's single-row branch, so both paths give
            ' matching output.
            Temp_As_NotaCreditoMotIse.NumeroOrdem = 1
            Temp_As_NotaCreditoMotIse.DescricaoDoMotivo = ""
            Temp_As_NotaCreditoMotIse.CodigoDoMotivo = ""

            Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoEN = True
            Temp_As_NotaCreditoMotIse.EhRegimeDeExlusaoPT = "Sim"

            Temp_As_NotaCreditoMotIse.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA

            lista.Add(Temp_As_NotaCreditoMotIse)


        End If


        Return lista

    End Function
End Class
