Imports System.Data.OleDb
''' <summary>
''' Holds the fields of one product or service and the connection string that its database methods
''' use to query and update product and service tables.
''' </summary>
Public Class ProdutoOuServico

    Public Property Codigo_Micro_Categoria As String
    Public Property Codigo_de_Barras As String
    Public Property Codigo_Manual As String
    Public Property Designacao As String
    Public Property DataExpiracao As Date
    Public Property Nome_Categoria As String
    Public Property Nome_Unidade As String
    Public Property Nome_Unidade_Abreviada As String
    Public Property Codigo_Unidade_Grossista As String
    Public Property QuantidadeGrossista As Integer
    Public Property Comentario As String

    Public Property Numero_de_Ordem As Integer
    Public Property CodigoProduto As String
    Public Property STOCK As Integer
    Public Property StockMinimo As Integer
    Public Property Stck_Alerta As Integer
    Public Property StockMaximo As Integer
    Public Property Met_Custeio As String
    Public Property Dias_Restantes As Integer
    Public Property Existe_Expirados As Boolean
    Public Property Este_produto_Expira As Boolean
    Public Property CodigoCategoriaImposto As String
    Public Property Criterio_do_preco As String
    Public Property Criterio_do_preco_CODIGO As String
    Public Property Foi_Excluido As String
    Public Property Auto_Actualizar_precos As Boolean
    Public Property Vale_IVA As Boolean
    Public Property Taxa_do_IVA As Double
    Public Property Imposto_de_Consumo As Double
    Public Property Preco_de_Compra As Double
    Public Property Preco_de_Venda_sem_Desconto_Sem_Imposto As Double
    Public Property Desconto_Comercial_de_Promocao As Double
    Public Property TaxaDesconto_de_Promocao As Double
    Public Property DescontoDePromocaoUnidade1 As String
    Public Property Preco_de_Venda_com_Desconto_Sem_Imposto As Double
    Public Property Preco_de_Venda_Com_Desconto_Com_Imposto As Double
    Public Property Valor_acrescentado As Double
    Public Property Margem_de_Lucro As Double
    Public Property NomeDoImposto As String
    Public Property TempoDeGarantia As Integer
    Public Property CaraterizacaoAduaneira As String
    Public Property NumeroOnu As String
    Public Property Data_Registo As Date
    Public Property Esta_em_promocao_Booleano As Boolean
    Public Property Esta_em_promocao_ptBR As String

    Public Property CodigoDoImposto As String
    Public Property CodigoDoImpostoAGT As String
    Public Property CodigoMotivo As String
    Public Property Nome_motivo As String

    ''' <summary>
    ''' Set only by the constructor. It is passed to the tax and exemption-reason lookups and opens
    ''' the update connection, so all of them work against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    '#############################ALTERAR O CODIGO DO IMPOSTO DO PRODUTO OU SERVICO #############################################################

    Function ACTUALIZAR_E_UNIFICAR_TODOS_IMPOSTOS_NUM_REGIME1(EntidadeVD_ou_PS50 As String, Regime_0_Geral_1_Simplificado_2_Exclusao50 As Integer) As Boolean
        ' Assigns one tax regime to every row of either the products or the services table. It
        ' picks tax and exemption codes from the regime, loads the full tax and reason records,
        ' and writes them into every row. It returns True only if at least one row was updated.
        Dim TabelaVD_PS As String = ""
        Dim ValeIVa_PS_VD As Boolean = False
        Dim ValeIva As Double = 0.0
        ' The comparison ignores case, so "vd", "Venda" or "VENDA" select products. Any other
        ' value, including an empty one, selects services.
        If UCase(EntidadeVD_ou_PS50) = "VD" Or UCase(EntidadeVD_ou_PS50) = "VENDA" Then
            TabelaVD_PS = "tb03Produtos"
        Else
            TabelaVD_PS = "tb011Servicos"
        End If

        ' Defaults. A regime outside 0 to 2 shows the message below and returns False without
        ' updating any row.
        Dim CodigoDaIsencao As String = "M04"
        Dim CodigoImpostoAGT As String = "I001"
        Dim codigoCategoriaImposto As String = "NOR"

        ' Each valid regime overwrites all three codes. Regime 0 looks up category IVA with AGT
        ' code NOR and reason code IVA, and sets ValeIVA True. Regime 1 uses ISE with reason M00.
        ' Regime 2 uses ISE with reason M04. Regimes 1 and 2 set ValeIVA False.
        If Regime_0_Geral_1_Simplificado_2_Exclusao50 = 0 Then
            CodigoDaIsencao = "IVA"
            CodigoImpostoAGT = "NOR"
            codigoCategoriaImposto = "IVA"
            ValeIVa_PS_VD = True
        ElseIf Regime_0_Geral_1_Simplificado_2_Exclusao50 = 1 Then
            CodigoImpostoAGT = "ISE"
            codigoCategoriaImposto = "IVA"
            CodigoDaIsencao = "M00"
            ValeIVa_PS_VD = False
        ElseIf Regime_0_Geral_1_Simplificado_2_Exclusao50 = 2 Then
            CodigoDaIsencao = "M04"
            CodigoImpostoAGT = "ISE"
            codigoCategoriaImposto = "IVA"
            ValeIVa_PS_VD = False
        Else
            MessageBox.Show("Não seleccionou um regime correcto!")
            Return False
        End If

        Dim aImposto As New Imposto(String_de_conexao_local80)
        Dim impostos_listado As New Imposto(String_de_conexao_local80)

        ' The tax record is found by category plus AGT code. Its code, AGT code, category,
        ' description and rate become the values written to every row.
        impostos_listado = aImposto.BUSCAR_UM_IMPOSTO_POR_CODIGO_DA_CATEGORIA_E_CODIGO_IMPOSTO_AGT(codigoCategoriaImposto, CodigoImpostoAGT)

        Dim Codigo_categoria_imposto As String = impostos_listado.CodigoCategoriaImposto
        Dim DescricaoDoImposto As String = impostos_listado.DescricaoDoImposto
        Dim CodigoDoImpostoJalnevan As String = impostos_listado.CodigoDoImpostoJalnevan1
        Dim CodigoDoImpostoAGT As String = impostos_listado.CodigoDoImpostoAGT1
        Dim TaxaDoImposto As Double = impostos_listado.TaxaDoImposto
        Dim aMotivoDeIsencao As New MotivoDeIsencao(String_de_conexao_local80)
        Dim motivo_de_isencao As New MotivoDeIsencao(String_de_conexao_local80)

        ' The exemption reason is looked up by the code the regime chose. Its code and full
        ' description are written alongside the tax fields.
        motivo_de_isencao = aMotivoDeIsencao.BUSCAR_UM_MOTIVO_POR_CODIGO(CodigoDaIsencao)
        Dim Codigo_motivo As String = motivo_de_isencao.Codigo_motivo
        Dim DesignacaoDoMotivo As String = motivo_de_isencao.DescricaoCompleta

        Dim conn As OleDbConnection = New OleDbConnection
        Dim cmd As OleDbCommand = New OleDbCommand

        conn.ConnectionString = String_de_conexao_local80
        ' The connection is opened before the Try, so the Finally closes it on every path once
        ' opening has succeeded.
        conn.Open()
        Try
        Dim Leitor As OleDbDataReader

        Dim SET_sql_Imposto As String = "CodigoDoImposto = ?, CodigoDoImpostoAGT = ?,"
        Dim SET_sql_Categoria As String = "CodigoCategoriaImpostoAGT = ?, NomeDoImposto = ?,"
        Dim SET_sql_Motivo As String = "CodigoMotivo = ?, TaxaDoImposto = ?,"
        Dim SET_sql_Designacao As String = "DesignacaoDoMotivo = ?, ValeIVA = ?" & ""
        ' Every fragment except the last ends with a comma, so joining them gives a valid SET list
        ' of eight assignments.
        Dim SET_sql As String = SET_sql_Imposto + SET_sql_Categoria + SET_sql_Motivo + SET_sql_Designacao

        Dim Where_Sql As String = ""
        Dim sql_Actualizar_Produtos_Servico_VD As String = ""
        ' Where_Sql stays empty, so the statement has no WHERE clause and changes every row in the
        ' chosen table.
        sql_Actualizar_Produtos_Servico_VD = "UPDATE " + TabelaVD_PS + " SET " + SET_sql + Where_Sql & ""
        cmd.CommandText = sql_Actualizar_Produtos_Servico_VD
        cmd.CommandType = CommandType.Text
        cmd.Connection = conn
        ' OleDb binds the ? placeholders by position, not by name. These eight AddWithValue calls
        ' must stay in the same order as the columns in SET_sql. A null text value is replaced by
        ' an empty string before it is bound.
        cmd.Parameters.AddWithValue("@CodigoDoImposto", If(CodigoDoImpostoJalnevan, ""))
        cmd.Parameters.AddWithValue("@CodigoDoImpostoAGT", If(CodigoDoImpostoAGT, ""))
        cmd.Parameters.AddWithValue("@CodigoCategoriaImpostoAGT", If(Codigo_categoria_imposto, ""))
        cmd.Parameters.AddWithValue("@NomeDoImposto", If(DescricaoDoImposto, ""))
        cmd.Parameters.AddWithValue("@CodigoMotivo", If(Codigo_motivo, ""))
        ' The rate is sent as text produced by CStr, so 14.0 is bound as "14".
        cmd.Parameters.AddWithValue("@TaxaDoImposto", CStr(TaxaDoImposto))
        cmd.Parameters.AddWithValue("@DesignacaoDoMotivo", If(DesignacaoDoMotivo, ""))
        cmd.Parameters.AddWithValue("@ValeIVA", ValeIVa_PS_VD)
        Leitor = cmd.ExecuteReader()
        ' RecordsAffected gives the number of rows the UPDATE changed. An empty table therefore
        ' yields 0 and the function returns False.
        Dim linhasAfectadas As Integer = Leitor.RecordsAffected
        If linhasAfectadas > 0 Then
            Return True
        Else
            Return False
        End If
        Finally
            ' Runs after either Return above, and also when the command throws, so the connection
            ' is released in all those cases.
            conn.Close()
        End Try

    End Function

End Class
