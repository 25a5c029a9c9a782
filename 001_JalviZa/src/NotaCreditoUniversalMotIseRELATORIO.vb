' Builds the rows for the VAT-exemption-reason section of a credit-note report. The branch depends
' on the shared Navegacao.Regime_do_IVA value. Under "REGIME GERAL" the main function queries the
' sale's detail lines with a zero consumption-tax rate and emits one row for each line. Under any
' other regime it emits one row with an empty reason, flagged as exclusion, that carries the
' regime name. The sentinel codes "0", "" and "VAZIO" route to the TESTE function. It mirrors both
' branches but emits two fixed M15 rows instead of querying.
Imports System.Data.OleDb
Imports Torvalor

Public Class NotaCreditoUniversalMotIseRELATORIO

    Public Property NumeroOrdem As String
    Public Property CodigoDoMotivo As String
    Public Property DescricaoDoMotivo As String


    Public Property ObservacaoDoRegimeDoIva As String
    Public Property EhRegimeDeExlusaoPT As String
    Public Property EhRegimeDeExlusaoEN As Boolean

    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(Codigo_da_Venda50 As String) As List(Of NotaCreditoUniversalMotIseRELATORIO)
        If Codigo_da_Venda50 <> "0" And Codigo_da_Venda50 <> "" And UCase(Codigo_da_Venda50) <> "VAZIO" Then

            Dim Resultados As New List(Of NotaCreditoUniversalMotIseRELATORIO)
            ' The regime is read from shared state at call time and compared case-insensitively,
            ' so "Regime Geral" takes this branch too.
            If UCase(Navegacao.Regime_do_IVA) = "REGIME GERAL" Then

                Dim RegimeNaVenda = "" : RegimeNaVenda = Navegacao.Regime_do_IVA

                Dim Conecccao As New OleDbConnection
                Dim Comando As New OleDbCommand
                Dim Read As OleDbDataReader

                Conecccao.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
                Conecccao.Open()
                Try

                Dim ParaOSelect As String = "MotivoDaIsensao, CodigoMotivo"
                ' Only lines taxed at 0 qualify. Rows are not deduplicated, so three zero-rate
                ' lines with the same reason yield three rows.
                Dim DadosDoCliente As String = " WHERE TaxaDoImpostoDeConsumo = 0 and CodigoContraVenda = ?"
                Dim SQL = "SELECT " & ParaOSelect & " FROM tb03DetalheContraVendaMercadorias" & DadosDoCliente & ""
                Comando.CommandText = SQL
                Comando.CommandType = CommandType.Text
                Comando.Connection = Conecccao
                Comando.Parameters.AddWithValue("?", Codigo_da_Venda50)

                Read = Comando.ExecuteReader
                Dim Indicador As Integer = 0
                Dim Registo As Integer = 0

                While Read.Read()
                    Indicador += 1
                    Dim ProductoUnico As New NotaCreditoUniversalMotIseRELATORIO
                    ' The order number goes through the Converter helper with length argument 3,
                    ' unlike the other branch, which assigns the number directly.
                    ProductoUnico.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Indicador, 3)
                    ' Read(0) and Read(1) follow the column order in ParaOSelect (reason first,
                    ' then code); reordering that string requires swapping these indexes.
                    ProductoUnico.DescricaoDoMotivo = Read(0)
                    ProductoUnico.CodigoDoMotivo = Read(1)

                    Registo += 1


                    ' Rows in this branch are labelled "Regime Geral" and marked non-exclusion,
                    ' both as the Portuguese text "Não" and as the Boolean False.
                    ProductoUnico.ObservacaoDoRegimeDoIva = "Regime Geral"
                    ProductoUnico.EhRegimeDeExlusaoEN = False
                    ProductoUnico.EhRegimeDeExlusaoPT = "Não"
                    If Registo < 1 Then
                        ProductoUnico.EhRegimeDeExlusaoEN = True
                        ProductoUnico.EhRegimeDeExlusaoPT = "Sim"
                    End If

                    Resultados.Add(ProductoUnico)
                End While
                Finally
                Conecccao.Close()
                End Try

            Else
                Dim ProductoUnico As New NotaCreditoUniversalMotIseRELATORIO
                ' The Integer 1 is converted implicitly to "1" for the String property.
                ProductoUnico.NumeroOrdem = 1
                ProductoUnico.DescricaoDoMotivo = ""
                ProductoUnico.CodigoDoMotivo = ""

                ProductoUnico.EhRegimeDeExlusaoEN = True
                ProductoUnico.EhRegimeDeExlusaoPT = "Sim"
                ' The note carries the regime text exactly as stored in Navegacao, without
                ' upper-casing.
                ProductoUnico.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA

                Resultados.Add(ProductoUnico)


            End If

            Return Resultados
        Else
            Dim Resultados As New List(Of NotaCreditoUniversalMotIseRELATORIO)
            ' The sample data still depends on Navegacao.Regime_do_IVA, so the sample output
            ' changes with the current regime.
            Resultados = LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE()
            Return Resultados
        End If
    End Function

    Public Shared Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_TESTE() As List(Of NotaCreditoUniversalMotIseRELATORIO)

        Dim Resultados As New List(Of NotaCreditoUniversalMotIseRELATORIO)
        If UCase(Navegacao.Regime_do_IVA) = "REGIME GERAL" Then

            Dim Indicador As Integer = 0

            Dim Registo As Integer = 0
            ' The loop runs exactly twice: Indicador goes from 0 to 1, then from 1 to 2, and then
            ' the test 2 < 2 fails.
            While Indicador < 2
                Indicador += 1

                Dim ProductoUnico As New NotaCreditoUniversalMotIseRELATORIO
                ProductoUnico.NumeroOrdem = Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Indicador, 3)
                ProductoUnico.DescricaoDoMotivo = "Isento nos termos da alínea f) do nº1 do artigo 12.º do CIVA"
                ProductoUnico.CodigoDoMotivo = "M15"
                Registo += 1

                ProductoUnico.ObservacaoDoRegimeDoIva = "Regime Geral"
                ProductoUnico.EhRegimeDeExlusaoEN = False
                ProductoUnico.EhRegimeDeExlusaoPT = "Não"
                If Registo < 1 Then
                    ProductoUnico.EhRegimeDeExlusaoEN = True
                    ProductoUnico.EhRegimeDeExlusaoPT = "Sim"
                End If

                Resultados.Add(ProductoUnico)

            End While
        Else
            ' This is the same single exclusion row as the non-general branch of the main
            ' function, so both paths give matching output under other regimes.
            Dim ProductoUnico As New NotaCreditoUniversalMotIseRELATORIO
            ProductoUnico.NumeroOrdem = 1
            ProductoUnico.DescricaoDoMotivo = ""
            ProductoUnico.CodigoDoMotivo = ""

            ProductoUnico.EhRegimeDeExlusaoEN = True
            ProductoUnico.EhRegimeDeExlusaoPT = "Sim"
            ProductoUnico.ObservacaoDoRegimeDoIva = Navegacao.Regime_do_IVA

            Resultados.Add(ProductoUnico)

        End If

        Return Resultados


    End Function
End Class
