' Reads and changes the service line items of one sale in an OLE DB database. At construction it
' chooses between a proforma detail table and the regular detail table. Each public method opens
' its own connection from the stored connection string, runs one SQL statement with positional ?
' parameters and closes that connection, so calls share no open connection and can be made in any
' order. Listing returns new instances of this same class, each filled from one row, with unit and
' total amounts derived from the stored price, discount and tax. Updates and deletes report their
' outcome by counting the affected rows.
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports ValteRix.TPASTA
Imports Torvalor.JalviZa.Forms
''' <summary>
''' Each instance is both a repository bound to one connection string and table, and a data holder
''' for one listed line item.
''' </summary>
Public Class ServicosRealizadosDeUmaPSREAL23
    Public Property CodigoItem As String
    Public Property CodigoVenda As String
    Public Property NomeDoProduto As String
    Public Property CodigoProduto As String
    ''' <summary>
    ''' Total without tax after discount, derived by the listing method as the discounted unit price
    ''' times the quantity.
    ''' </summary>
    Public Property PT_sem_IMPOSTO As Double
    Public Property PT_com_IMposto As Double
    Public Property PU_Sem_Imposto_sem_Desconto As Double
    Public Property PU_Sem_Imposto_com_Desconto As Double
    Public Property PU_Comm_Imposto As Double
    ''' <summary>
    ''' The listing method always sets this to zero and never reads the CMV column into it.
    ''' </summary>
    Public Property CMV As Double
    Public Property IVA_Unitario As Double
    Public Property TaxaDesconto As Double
    ''' <summary>
    ''' Filled from the DescontoComercial column. The listing method and the sale total both treat
    ''' it as a discount per unit.
    ''' </summary>
    Public Property DescontoUnitario As Double
    Public Property Iva_Total As Double
    Public Property Quantidade As Integer
    Public Property NomeUnidade As String
    ''' <summary>
    ''' The listing method does not read this flag; it is only written in the database by the two
    ''' marking methods.
    ''' </summary>
    Public Property MarcadoParaNc As Boolean
    Public Property Dta_Venda As Date
    Public Property TaxaDoIva As Double
    ''' <summary>
    ''' Holds the ValorDesconto column. No amount in this class is derived from it.
    ''' </summary>
    Public Property DescontoParanada As Double
    Public Property MotivoIse As String
    Public Property CodigoMotivo As String
    Public Property TempoGarantia As Integer
    Public Property CodigoImposto As String
    Public Property NomeImposto As String
    Public Property CodigoCatImposto As String
    Public Property DataRegisto As Date
    Public Property Caracteristica1 As String
    ''' <summary>
    ''' Connection string given to the constructor. It is copied into every item the listing method
    ''' builds.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    ''' <summary>
    ''' Detail table that every method targets, except the two marking methods.
    ''' </summary>
    Public Property NomeDaTabela23 As String
    Public Property EhProforma23 As Boolean

    ''' <summary>
    ''' The proforma flag picks the detail table once, so every later query on this instance reads
    ''' and writes that table.
    ''' </summary>
    Public Sub New(ByVal String_de_conexao_local50 As String, EhProForma50 As Boolean)

        String_de_conexao_local80 = String_de_conexao_local50
        EhProforma23 = EhProForma50

        If EhProForma50 = True Then
            NomeDaTabela23 = "tb011DetalheServicosRealizadosProf"
        Else
            NomeDaTabela23 = "tb011DetalheServicosRealizados"
        End If

    End Sub

    ''' <summary>
    ''' Joins the sale's detail rows with the services table and maps each row to a new item,
    ''' deriving discounted, taxed and total amounts as it goes.
    ''' </summary>
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(ByVal Codigo_Venda_Servico50 As String) As List(Of ServicosRealizadosDeUmaPSREAL23)

        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()

        Dim Leitor1 As OleDbDataReader = Nothing

        ' The column order here fixes the ordinal positions read below, so adding or moving a
        ' column means renumbering every Leitor1.Item index.
        Dim Campos1 As String = "VS.CodigoItemVenda, VS.CodigoServico, VS.PrecoUnitario, VS.Quantidade,"
        Dim Campos2 As String = "VS.ImpostoDeConsumo, VS.TaxaDoImpostoDeConsumo, VS.DesignacaoDoServico, VS.ValorDesconto,"
        Dim Campos3 As String = "VS.DescontoComercial, VS.Caracteristica1,  VS.NomeUnidadeProduto,  VS.MotivoDaIsensao,  VS.CodigoMotivo,"
        Dim Campos4 As String = "VS.TempoDeGarantia,  VS.CodigoDoImposto,  VS.NomeDoImposto, VS.CodigoCategoriaImposto, VS.TaxaDoDesconto"
        Dim Campos5 As String = Campos1 + Campos2 + Campos3 + Campos4

        ' The join is written as a WHERE condition, so a detail row with no matching service in
        ' tb011Servicos is left out of the result.
        Dim Condicao_para_relacionar_as_duas_tabelas As String = " WHERE VS.CodigoServico = P.CodigoServico"
        Dim Condicao_Venda As String = " and VS.CodigoVendaServico = ?"
        Dim Condicao_Final As String = Condicao_para_relacionar_as_duas_tabelas + Condicao_Venda
        Dim Comando_SQL As String = "SELECT " + Campos5 + " FROM " + NomeDaTabela23 + " as VS, tb011Servicos as P" + Condicao_Final + ""

        Comando1.CommandText = Comando_SQL
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        ' A Nothing sale code is sent as an empty string, not as a null parameter.
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Codigo_Venda_Servico50, ""))
        Leitor1 = Comando1.ExecuteReader()

        Dim M1 As New List(Of ServicosRealizadosDeUmaPSREAL23)
        Dim Index As Integer = 0
        ' The Finally closes the connection even when a row fails to convert. The exception still
        ' propagates, and the items read before it are lost.
        Try
        Do While Leitor1.Read() = True
            ' Items get this instance's connection string and proforma flag, so each can run
            ' further queries against the same table.
            Dim Item As New ServicosRealizadosDeUmaPSREAL23(String_de_conexao_local80, EhProforma23)


            ' Each column is converted with CStr, CDbl or CInt, which raise an exception on a
            ' DBNull value, so every listed column needs a value.
            Item.CodigoItem = CStr(Leitor1.Item(0))
            Item.CodigoProduto = CStr(Leitor1.Item(1))
            Item.PU_Sem_Imposto_sem_Desconto = CDbl(Leitor1.Item(2))
            Item.Quantidade = CInt(Leitor1.Item(3))
            Item.IVA_Unitario = CDbl(Leitor1.Item(4))
            Item.TaxaDoIva = CDbl(Leitor1.Item(5))
            Item.NomeDoProduto = CStr(Leitor1.Item(6))
            Item.DescontoParanada = CDbl(Leitor1.Item(7))
            Item.DescontoUnitario = CDbl(Leitor1.Item(8))
            Item.Caracteristica1 = CStr(Leitor1.Item(9))
            ' Discount is taken per unit, for example a price of 100 with a unit discount of 10
            ' gives 90.
            Item.PU_Sem_Imposto_com_Desconto = Item.PU_Sem_Imposto_sem_Desconto - Item.DescontoUnitario
            Item.NomeUnidade = CStr(Leitor1.Item(10))
            Item.MotivoIse = CStr(Leitor1.Item(11))
            Item.CodigoMotivo = CStr(Leitor1.Item(12))
            Item.TempoGarantia = CInt(Leitor1.Item(13))
            Item.CodigoImposto = CStr(Leitor1.Item(14))
            Item.NomeImposto = CStr(Leitor1.Item(15))
            Item.CodigoCatImposto = CStr(Leitor1.Item(16))
            Item.TaxaDesconto = CDbl(Leitor1.Item(17))
            Item.CMV = 0.0
            Item.CodigoVenda = Codigo_Venda_Servico50
            ' Tax is added after the discount, for example 90 plus a unit tax of 12.6 gives 102.6.
            Item.PU_Comm_Imposto = Item.PU_Sem_Imposto_com_Desconto + Item.IVA_Unitario

            ' With a quantity of 3, the three totals come to 37.8 of tax, 270 without tax and
            ' 307.8 with tax.
            Item.Iva_Total = Item.IVA_Unitario * Item.Quantidade
            Item.PT_sem_IMPOSTO = Item.PU_Sem_Imposto_com_Desconto * Item.Quantidade
            Item.PT_com_IMposto = Item.PU_Comm_Imposto * Item.Quantidade

            M1.Add(Item)
            Index += 1
        Loop
        Finally
        ConexaOBase.Close()
        End Try
        Return M1
    End Function

    ''' <summary>
    ''' Counts the detail rows of a sale in the selected table.
    ''' </summary>
    Public Function QUANTOS_ITENS_TEM_ESTA_VENDA(ByVal Codigo_vENDA50 As String) As Integer

        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()
        Dim Leitor1 As OleDbDataReader = Nothing

        Dim ContagemDeItens As Integer
        Dim Condicao As String = " WHERE CodigoVendaServico = ?"
        Dim Comando_SQL As String = "SELECT Count(CodigoVendaServico) FROM " + NomeDaTabela23 + Condicao + ""
        Comando1.CommandText = Comando_SQL
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Codigo_vENDA50, ""))
        Leitor1 = Comando1.ExecuteReader()
        ' A Count query returns one row even when nothing matches, so one Read is enough and an
        ' unknown sale gives 0.
        Leitor1.Read()
        ContagemDeItens = Leitor1.GetInt32(0)
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        Return ContagemDeItens

    End Function

    ''' <summary>
    ''' Sets or clears MarcadoParaNc on every row of a sale that is not yet used in an NC. It always
    ''' targets the regular detail table, whatever the proforma flag.
    ''' </summary>
    Public Function ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA(ByVal Codigo_Venda50 As String, ByVal Activar_ou_Desactivar50 As Boolean) As Boolean

        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open() 'Abrir a Base de dados

        Dim Leitor1 As OleDbDataReader = Nothing
        ' CStr on a Boolean yields True or False, which is written into the SQL text as a literal
        ' rather than passed as a parameter.
        Dim Alteraçao As String = "MarcadoParaNc = " + CStr(Activar_ou_Desactivar50) + ""
        ' Rows with UsadoNaNc set keep their current mark whatever the requested value.
        Dim Condicao As String = "UsadoNaNc = False and CodigoVendaServico = ?"
        Dim Comando_Sql As String = "UPDATE tb011DetalheServicosRealizados SET " + Alteraçao + " WHERE " + Condicao + ""
        Comando1.CommandText = Comando_Sql
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Codigo_Venda50, ""))
        ' The UPDATE runs through ExecuteReader, and RecordsAffected on the returned reader gives
        ' the number of rows changed.
        Leitor1 = Comando1.ExecuteReader()

        Dim QuantoFoiAlterado As Integer = Leitor1.RecordsAffected

        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        ' Returns False both when the sale has no rows and when all of its rows are already used
        ' in an NC.
        If QuantoFoiAlterado >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Marks or unmarks one item of a sale, with the same UsadoNaNc guard and fixed regular table
    ''' as the bulk version.
    ''' </summary>
    Public Function ASSINALAR_PARA_EXPORTAR_NA_NOTA(ByVal Codigo_Venda50 As String, ByVal Id_Item_Venda80 As String,
                                                    ByVal Activar_ou_Desactivar50 As Boolean) As Boolean

        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open() 'Abrir a Base de dados

        Dim Leitor1 As OleDbDataReader = Nothing
        Dim Alteraçao As String = "MarcadoParaNc = " + CStr(Activar_ou_Desactivar50) + ""
        Dim Condicao As String = "UsadoNaNc = False and CodigoVendaServico = ? and CodigoItemVenda = ?"
        Dim Comando_Sql As String = "UPDATE tb011DetalheServicosRealizados SET " + Alteraçao + " WHERE " + Condicao + ""
        Comando1.CommandText = Comando_Sql
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Codigo_Venda50, ""))
        Comando1.Parameters.AddWithValue("@CodigoItemVenda", If(Id_Item_Venda80, ""))
        Leitor1 = Comando1.ExecuteReader()

        Dim QuantoFoiAlterado As Integer = Leitor1.RecordsAffected

        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        ' Succeeds only when exactly one row changed, so an already used item or an unknown code
        ' gives False.
        If QuantoFoiAlterado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ADICIONAR_NOVO_ITEM(ByVal CodigoVenda50 As String, ByVal CodigoServico50 As String,
                                        ByVal Nome_Servico50 As String, ByVal PU50 As Double, ByVal Quantidade50 As Integer,
                                        ByVal Taxa_Iva50 As Double, ByVal Desconto_Unitario50 As Double,
                                        ByVal Caracteristica1 As String, ByVal CMV50 As Double, ByVal Imposto50 As Double,
                                        ByVal DataRegisto50 As Date, ByVal TaxaDoDesconto50 As String,
                                        ByVal IdMotivo50 As String, ByVal Motivo50 As String, ByVal NomeUnidade50 As String,
                                        ByVal Garantia50 As Integer, ByVal IdImposto50 As String, ByVal NomeImposto50 As String,
                                        ByVal IdCatImp50 As String) As String

    End Function

    ''' <summary>
    ''' Deletes one item identified by both the sale code and the item code.
    ''' </summary>
    Public Function EXCLUIR_ITEM(ByVal Codigo_Venda50 As String, ByVal CodigoItem50 As String) As Boolean

        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()
        Dim Leitor1 As OleDbDataReader = Nothing

        Dim ExplicaçãoExcluir As String = "DELETE FROM " + NomeDaTabela23 + " WHERE CodigoVendaServico = ?" +
                                          " and CodigoItemVenda = ?"
        Comando1.CommandText = ExplicaçãoExcluir
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Codigo_Venda50, ""))
        Comando1.Parameters.AddWithValue("@CodigoItemVenda", If(CodigoItem50, ""))
        Leitor1 = Comando1.ExecuteReader()
        Dim Quantas_Linhas_Forma_Ectluidos As Integer = Leitor1.RecordsAffected
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        ' True when at least one row was removed.
        If Quantas_Linhas_Forma_Ectluidos >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Removes every detail row of a sale from the selected table.
    ''' </summary>
    Public Function EXCLUIR_TODOS_ITENS(ByVal Codigo_Venda50 As String) As Boolean
        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()
        Dim Leitor1 As OleDbDataReader = Nothing
        Dim ExplicaçãoExcluir As String = "DELETE FROM " + NomeDaTabela23 + " WHERE CodigoVendaServico = ?"
        Comando1.CommandText = ExplicaçãoExcluir
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Codigo_Venda50, ""))
        Leitor1 = Comando1.ExecuteReader()
        Dim Quantas_Linhas_Forma_Ectluidos As Integer = Leitor1.RecordsAffected
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        ' A sale with no rows gives False even though the statement ran.
        If Quantas_Linhas_Forma_Ectluidos >= 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Overwrites price, quantity, tax and unit discount of one item, located by its sale, service
    ''' and item codes.
    ''' </summary>
    Public Function ACTUALIZAR_PRECOS(ByVal Id_Venda50 As String, ByVal Id_Servico50 As String, ByVal IdItem50 As String,
                                          ByVal PU50 As Double, ByVal IVA50 As Double, ByVal TaxaImposto50 As Double,
                                      ByVal QTD50 As Integer, ByVal DescontoUnitario50 As Double) As Boolean


        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()
        Dim Leitor1 As OleDbDataReader = Nothing

        Dim Desconto_Paranada As Double = 0.0

        ' The numeric values are turned into text with CStr, which follows the current culture's
        ' number format, and are embedded in quotes inside the SQL. Only the codes in the WHERE
        ' are parameters.
        Dim Alteraçao As String = "PrecoUnitario = '" + (CStr(PU50)) + "', Quantidade = " + CStr(QTD50) + ","
        Dim Alteraçao2 As String = "ImpostoDeConsumo = '" + CStr(IVA50) + "', TaxaDoImpostoDeConsumo = '" + CStr(TaxaImposto50) + "', "
        Dim Alteraçao3 As String = "DescontoComercial = '" + CStr(DescontoUnitario50) + "'"
        Dim Alteraçao_TOTAL As String = Alteraçao + Alteraçao2 + Alteraçao3
        ' The OLE DB provider binds ? markers by position, so the three AddWithValue calls below
        ' must stay in the same order as these conditions.
        Dim Condicao1 As String = "CodigoVendaServico = ?" +
                                  " and CodigoServico = ?"
        Dim Condicao2 As String = " AND CodigoItemVenda = ?"
        Dim Condicao_TOTAL As String = Condicao1 + Condicao2

        Dim Comando_SQL_Excluir As String = "UPDATE " + NomeDaTabela23 + " SET " + Alteraçao_TOTAL + " WHERE " +
                                            Condicao_TOTAL + ""
        Comando1.CommandText = Comando_SQL_Excluir
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Id_Venda50, ""))
        Comando1.Parameters.AddWithValue("@CodigoServico", If(Id_Servico50, ""))
        Comando1.Parameters.AddWithValue("@CodigoItemVenda", If(IdItem50, ""))
        Leitor1 = Comando1.ExecuteReader()

        Dim LinhasAfectYCTADAS As Integer = Leitor1.RecordsAffected
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        ' Returns True only when exactly one row was updated.
        If LinhasAfectYCTADAS = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Adds a quantity and a CMV amount to the existing values in a single UPDATE, for example a
    ''' stored quantity of 2 plus 3 becomes 5.
    ''' </summary>
    Public Sub INCREMENTAR_QUANTIDADE(ByVal Id_Venda50 As String, ByVal Id_Servico50 As String, ByVal QTD50 As Integer, ByVal CMV50 As Double)
        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()
        Dim Leitor1 As OleDbDataReader = Nothing

        Dim Alteraçao As String = "Quantidade = Quantidade + " + CStr(QTD50) + ", CMV = CMV + '" + CStr(CMV50) + "'"
        ' The match is by sale and service only, so every row of that service in the sale receives
        ' the increment.
        Dim Condicao As String = "CodigoVendaServico = ? and CodigoServico = ?"
        Dim Comando_SQL_Excluir As String = "UPDATE " + NomeDaTabela23 + " SET " + Alteraçao + " WHERE " + Condicao + ""
        Comando1.CommandText = Comando_SQL_Excluir
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Id_Venda50, ""))
        Comando1.Parameters.AddWithValue("@CodigoServico", If(Id_Servico50, ""))
        Leitor1 = Comando1.ExecuteReader()

        Dim LinhasAfectYCTADAS As Integer = Leitor1.RecordsAffected
        ' Anything other than exactly one changed row shows a message box; the caller gets no
        ' result back.
        If LinhasAfectYCTADAS = 1 Then
        Else
            MessageBox.Show("Falha ao tentar Indrementar!")
        End If

        ConexaOBase.Close()


    End Sub

    ''' <summary>
    ''' Stores an XML detail text on one item of a sale and reports whether exactly one row took it.
    ''' </summary>
    Public Function ACTUALIZAR_DETALHE_DETALHADO(
        ByVal Id_Venda50 As String, ByVal IdDetalhe50 As String, ByVal ValorXML50 As String) As Boolean

        Dim ExportadoComSucesso As Boolean = False
        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open()
        Dim Leitor1 As OleDbDataReader = Nothing

        Dim Alteraçao As String = "DetalhesDetalhadosXML = ?"
        Dim Condicao As String = "CodigoItemVenda = ? and CodigoVendaServico = ?"
        Dim Comando_SQL_Excluir As String = "UPDATE " + NomeDaTabela23 + " SET " + Alteraçao + " WHERE " + Condicao + ""
        Comando1.CommandText = Comando_SQL_Excluir
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        ' Parameters are added in the order of the ? markers: the SET value first, then item code,
        ' then sale code.
        Comando1.Parameters.AddWithValue("@DetalhesDetalhadosXML", If(ValorXML50, ""))
        Comando1.Parameters.AddWithValue("@CodigoItemVenda", If(IdDetalhe50, ""))
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(Id_Venda50, ""))
        Leitor1 = Comando1.ExecuteReader()

        Dim LinhasAfectYCTADAS As Integer = Leitor1.RecordsAffected
        If LinhasAfectYCTADAS = 1 Then
            ExportadoComSucesso = True
        Else
            ExportadoComSucesso = False
        End If
        ConexaOBase.Close()
        Return ExportadoComSucesso

    End Function

    ''' <summary>
    ''' Tells whether a sale already has at least one row for the given service, by counting the
    ''' matching rows.
    ''' </summary>
    Public Function JA_EXISTE_ESTE_SERVICO_NO_SEXTO(ByVal CodigoVenda50 As String, ByVal Codigo_sERVICO50 As String) As Boolean


        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open() 'Abrir a Base de dados

        Dim Quantidade As Double = 0.0

        Dim Leitor1 As OleDbDataReader = Nothing
        Dim Campos As String = "PrecoUnitario, Quantidade"
        Dim Comando_Sql As String = "SELECT Count(CodigoServico) FROM " + NomeDaTabela23 +
                                    " WHERE CodigoVendaServico = ? and CodigoServico = ?"
        Comando1.CommandText = Comando_Sql
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(CodigoVenda50, ""))
        Comando1.Parameters.AddWithValue("@CodigoServico", If(Codigo_sERVICO50, ""))
        Leitor1 = Comando1.ExecuteReader()
        Leitor1.Read()
        'finalizar a leitura dos dados 
        Quantidade = Leitor1.GetInt32(0)
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        If Quantidade > 0 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Counts rows in the selected table whose CodigoMaterialDePS equals the given code, across all
    ''' sales.
    ''' </summary>
    Public Function QUANTOS_SERVICOS_DESTE_ESTAO_EM_USO(ByVal Codigo_sERVICO50 As String) As Integer


        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open() 'Abrir a Base de dados

        Dim ContagemDeItens As Integer
        Dim Leitor1 As OleDbDataReader = Nothing
        Dim Condiçao As String = " where CodigoMaterialDePS = ?"
        Dim Comando_SQL As String = "SELECT Count(CodigoMaterialDePS)" + " FROM " + NomeDaTabela23 + Condiçao + ""
        Comando_SQL = Comando_SQL
        Comando1.CommandText = Comando_SQL
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoMaterialDePS", If(Codigo_sERVICO50, ""))
        Leitor1 = Comando1.ExecuteReader()
        Leitor1.Read()
        ContagemDeItens = Leitor1.GetInt32(0)
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        Return ContagemDeItens

    End Function

    ''' <summary>
    ''' Returns the stored XML detail text of one item of a sale.
    ''' </summary>
    Public Function BUSCAR_DETALHE_DETALHADO_KN_DE_UMA_VENDA(ByVal CodigoVenda50 As String, ByVal CodigoDetalhe50 As String) As String

        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open() 'Abrir a Base de dados
        Dim Detalhe As String
        Dim Leitor1 As OleDbDataReader = Nothing
        Dim Campos As String = "DetalhesDetalhadosXML"
        Dim Condiçao As String = " WHERE CodigoItemVenda = ? AND CodigoVendaServico = ?"
        Dim Comando_SQL As String = "SELECT " + Campos + " FROM " + NomeDaTabela23 + Condiçao + ""
        Comando1.CommandText = Comando_SQL
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoItemVenda", If(CodigoDetalhe50, ""))
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(CodigoVenda50, ""))
        Leitor1 = Comando1.ExecuteReader()
        ' If no row matches or the value is null, GetString raises an exception, and the Finally
        ' still closes the connection.
        Try
        Leitor1.Read()
        Detalhe = Leitor1.GetString(0)
        Finally
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados
        End Try

        Return Detalhe

    End Function

    ''' <summary>
    ''' Sums the discounted, tax-free amount of every row of a sale. A sale with no rows gives 0.
    ''' </summary>
    Public Function BUSCAR_PRECO_TOTAL_DE_UMA_VENDA(ByVal CodigoVenda50 As String) As Double


        Dim ConexaOBase As New OleDbConnection
        Dim Comando1 As New OleDbCommand
        ConexaOBase.ConnectionString = String_de_conexao_local80
        ConexaOBase.Open() 'Abrir a Base de dados

        Dim Quantidade As Integer
        Dim Desconto_Parana As Double
        Dim PTSEMIVA As Double
        Dim PU As Double
        Dim Leitor1 As OleDbDataReader = Nothing
        Dim Campos As String = "PrecoUnitario, Quantidade, DescontoComercial"
        Dim Comando_Sql As String = "SELECT " + Campos + " FROM " + NomeDaTabela23 +
                                    " WHERE CodigoVendaServico = ?"
        Comando1.CommandText = Comando_Sql
        Comando1.CommandType = System.Data.CommandType.Text
        Comando1.Connection = ConexaOBase
        Comando1.Parameters.AddWithValue("@CodigoVendaServico", If(CodigoVenda50, ""))
        Leitor1 = Comando1.ExecuteReader()

        Dim PrecoTotal As Double = 0.0

        Do While Leitor1.Read() = True
            PU = Leitor1.GetDouble(0) 'Precisa ser Double para obliar a Virgula
            Quantidade = Leitor1.GetInt32(1)
            Desconto_Parana = Leitor1.GetDouble(2) 'Ina utiliza esta PU
            ' The discount is applied per unit, for example a price of 100, quantity 2 and
            ' discount 10 give 180. Tax is not included.
            PTSEMIVA = (PU * Quantidade) - (Desconto_Parana * Quantidade)
            PrecoTotal += PTSEMIVA
        Loop
        ConexaOBase.Close() 'Fechar a conexão com a Base de dados

        Return PrecoTotal

    End Function


End Class
