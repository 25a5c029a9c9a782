''' <summary>
''' Reads and changes the line items of a sale in an OleDb database, for either merchandise sales or
''' service sales, chosen once in the constructor from the activity code. The constructor stores the
''' connection string and sets the table and key column names. The credit-note methods build their
''' SQL from those names, while the other methods always use the merchandise detail table with fixed
''' column names. Each method opens its own connection, runs one parameterized command and closes
''' it. Two flags per line drive the note flow: lines are marked with MarcadoParaNc, listed while
''' marked and unused, then flagged UsadoNaNc, after which marking no longer changes them. Adding,
''' incrementing and deleting lines also keeps the lot records in ItemDetalhe in step.
''' </summary>
Public Class VendasDetalhesCompartilhada
    'Na memória compartilhada só ficará o que for igual para os dois casos, tanto na venda com mercadoria como também venda com serviço
    Public Sub New(String_de_conexao_local50 As String, CodigoActividade50 As String)

        'A conexao com a base de dados é carregada aqui
        Me.String_de_conexao_local80 = String_de_conexao_local50

        'A função PS, se refere a ficha do cliente, um servico prestado 
        Me.CodigoActividade80 = UCase(CodigoActividade50)

        ' The code is upper-cased first, so "venda" or "Ps" are accepted as well. Any other value
        ' shows a message box and leaves every table and key name unset, while the connection
        ' string and the code are still stored.
        If Me.CodigoActividade80 = "VENDA" Or Me.CodigoActividade80 = "PS" Then

            ' Both branches set the same six names. The detail key is CodigoItemVenda in both, but
            ' the sale key, the item reference column and the name column differ, and the
            ' credit-note methods splice these names straight into their SQL.
            If Me.CodigoActividade80 = "VENDA" Then
                'É venda de produto
                Me.NomeTabelaVenda = "tb03VendasMercadoria"
                Me.NomeTabelaDetalhe = "tb03DetalheVendaMercadorias"
                Me.ChavePrimariaVenda = "CodigoVenda"
                Me.ChavePrimariaDetalhe = "CodigoItemVenda"
                Me.ChavePrimariaProduto = "CodigoProduto"
                Me.NomeDoCampoProduto = "DesignacaoDoProduto"
            Else
                'Está a cargo da venda de um serviço
                Me.NomeTabelaVenda = "tb011VendasServicos"
                Me.NomeTabelaDetalhe = "tb011DetalheServicosRealizados"
                Me.ChavePrimariaVenda = "CodigoVendaServico"
                Me.ChavePrimariaDetalhe = "CodigoItemVenda"
                Me.ChavePrimariaProduto = "CodigoServico"
                Me.NomeDoCampoProduto = "DesignacaoDoServico"
            End If

            'Note que a classe e sempre a mesma, apenas é preparada, editando as variaveis de controle

        Else
            ' No exception is raised here, so the object is still created. Apart from this
            ' message, the caller gets no sign that the activity was rejected.
            MessageBox.Show("Actividade desconhecida. Deve ser: VENDA ou PS")
        End If


    End Sub
    'A memória compartilhada é compartilhada por várias classes, por isso, pra diferencia propriedades por uso
    Private Property String_de_conexao_local80 As String
    Private Property CodigoActividade80 As String
    ''' <summary>
    ''' Only the constructor writes these names. They are concatenated into the SQL text because
    ''' OleDb placeholders can bind values but not table or column names.
    ''' </summary>
    Private Property NomeTabelaVenda As String
    Private Property NomeTabelaDetalhe As String
    Private Property ChavePrimariaVenda As String
    Private Property ChavePrimariaDetalhe As String
    Private Property ChavePrimariaProduto As String
    Private Property NomeDoCampoProduto As String
    ''' <summary>
    ''' These have the same names as the values the listing methods fill on each VendasDetalhes. In
    ''' those methods the unit-with-tax, tax-total and price-total amounts are derived from unit
    ''' price, unit tax and quantity rather than read from columns.
    ''' </summary>
    Public Property CodigoItem As String
    Public Property CodigoVenda As String
    Public Property NomeDoProduto As String
    Public Property CodigoProduto As String
    Public Property PT_sem_IMPOSTO As Double
    Public Property PT_com_IMposto As Double
    Public Property TaxaDesconto As Double
    Public Property PU_Sem_Imposto As Double
    Public Property PU_Comm_Imposto As Double
    Public Property CMV As Double
    Public Property IVA_Unitario As Double
    Public Property DescontoUnitario As Double
    Public Property Iva_Total As Double
    Public Property Quantidade As Integer
    Public Property NomeUnidade As String
    Public Property MarcadoParaNc As Boolean
    Public Property Dta_Venda As Date
    Public Property TaxaDoIva As Double
    ''' <summary>
    ''' In the listing methods the matching VendasDetalhes value comes from the ValorDesconto
    ''' column, while DescontoUnitario comes from DescontoComercial.
    ''' </summary>
    Public Property DescontoParanada As Double 'Nota: Paranada = Desconto+ISE

    Public Property MotivoIse As String
    Public Property CodigoMotivo As String
    Public Property TempoGarantia As Integer
    Public Property CodigoImposto As String
    Public Property NomeImposto As String
    Public Property CodigoCatImposto As String
    Public Property DataRegisto As Date

    ''' <summary>
    ''' Counts the sale's detail lines that are neither marked for the note nor already used in one,
    ''' i.e. the lines still available to be picked. It returns True when that count is above zero,
    ''' so a sale whose lines are all marked or used gives False.
    ''' </summary>
    Public Function EXISTEM_ITENS_PARA_A_NOTA(CodigoVenda50 As String) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MyTextoDoComando As String
        Dim Myclausula As String
        Dim Existem As Double

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        ' The single ? is bound by position to the parameter added below, because OleDb ignores
        ' the "@CodigoVenda" name. A Nothing sale code is sent as an empty string rather than
        ' null.
        Myclausula = " WHERE " & Me.ChavePrimariaVenda & " = ? and MarcadoParaNc = False AND UsadoNaNc = False"
        MyTextoDoComando = "SELECT Count(CodigoItemVenda) FROM " & NomeTabelaDetalhe & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Reader = cmd.ExecuteReader
        Reader.Read()
        ' A Count query yields exactly one row, so Read is called once without checking its
        ' result. GetInt32 expects the provider to return the count as a 32-bit integer.
        Existem = Reader.GetInt32(0)

        cn.Close()

        EXISTEM_ITENS_PARA_A_NOTA = Existem > 0

    End Function

    ''' <summary>
    ''' Returns the sale's lines that are marked for the note and not yet used in one. Each line
    ''' becomes a VendasDetalhes built with the same connection string, and an empty list comes back
    ''' when nothing matches.
    ''' </summary>
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_PARA_NOTA(CodigoVenda50 As String) As List(Of VendasDetalhes)

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Mytexto1 As String
        Dim Mytexto2 As String
        Dim Mytexto3 As String
        Dim Mytexto4 As String
        Dim Mytexto5 As String
        Dim Myfields1 As String
        Dim MyTextoDoComando As String
        Dim Myclausula As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()


        ' The column order built here fixes the Reader indices 0 to 20 used below, so inserting or
        ' moving a column shifts every later index. For PS the sale, item and name columns are the
        ' service ones, so CodigoVenda, CodigoProduto and NomeDoProduto then hold
        ' CodigoVendaServico, CodigoServico and DesignacaoDoServico.
        Mytexto1 = "CodigoItemVenda, " & Me.ChavePrimariaVenda & ", " & Me.ChavePrimariaProduto & ", PrecoUnitario,"
        Mytexto2 = "Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo,"
        Mytexto3 = "DataRegistoDiario, " & Me.NomeDoCampoProduto & ", ValorDesconto,"
        Mytexto4 = "NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial,"
        Mytexto5 = "TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto,"
        Myfields1 = "MarcadoParaNc, TaxaDoDesconto"
        Dim Myfields2 As String = ""
        ' Myfields2 is empty, so the list ends at TaxaDoDesconto without a trailing comma, which
        ' must not appear before FROM.
        Myfields1 = Mytexto1 & Mytexto2 & Mytexto3 & Mytexto4 & Mytexto5 & Myfields1 & Myfields2
        Myclausula = " WHERE" & " " & Me.ChavePrimariaVenda & " = ? and MarcadoParaNc = True and UsadoNaNc = False"

        MyTextoDoComando = "SELECT " & Myfields1 & " FROM " & NomeTabelaDetalhe & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Reader = cmd.ExecuteReader

        Dim nRetorno As New List(Of VendasDetalhes)
        Dim j As Integer = 0

        While (Reader.Read())

            Dim MyItem As New VendasDetalhes(String_de_conexao_local80)

            ' Values are taken by position, matching the SELECT list above. Those without CDbl,
            ' CInt or CDate rely on Visual Basic's implicit conversion to the property type.
            MyItem.CodigoItem = Reader(0)
            MyItem.CodigoVenda = Reader(1)
            MyItem.CodigoProduto = Reader(2)
            MyItem.PU_Sem_Imposto = CDbl(Reader(3))
            MyItem.Quantidade = CInt(Reader(4))
            MyItem.CMV = CDbl(Reader(5))
            MyItem.IVA_Unitario = CDbl(Reader(6))
            MyItem.TaxaDoIva = CDbl(Reader(7))
            MyItem.DataRegisto = CDate(Reader(8))
            MyItem.NomeDoProduto = Reader(9)
            MyItem.DescontoParanada = CDbl(Reader(10))
            MyItem.NomeUnidade = Reader(11)
            MyItem.MotivoIse = Reader(12)
            MyItem.CodigoMotivo = Reader(13)
            MyItem.DescontoUnitario = Reader(14)
            MyItem.TempoGarantia = Reader(15)
            MyItem.CodigoImposto = Reader(16)
            MyItem.NomeImposto = Reader(17)
            MyItem.CodigoCatImposto = Reader(18)
            MyItem.MarcadoParaNc = Reader(19)
            MyItem.TaxaDesconto = Reader(20)
            ' Derived amounts, for example PrecoUnitario 100, ImpostoDeConsumo 14 and Quantidade
            ' 3: PU_Comm_Imposto 114, Iva_Total 42, PT_sem_IMPOSTO 300, PT_com_IMposto 342. No
            ' discount column is subtracted in these totals.
            MyItem.PU_Comm_Imposto = MyItem.PU_Sem_Imposto + MyItem.IVA_Unitario
            MyItem.Iva_Total = MyItem.IVA_Unitario * MyItem.Quantidade
            MyItem.PT_sem_IMPOSTO = MyItem.PU_Sem_Imposto * MyItem.Quantidade
            MyItem.PT_com_IMposto = MyItem.PU_Comm_Imposto * MyItem.Quantidade


            nRetorno.Add(MyItem)
            j += 1

        End While

        cn.Close()

        LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA_PARA_NOTA = nRetorno

    End Function

    ''' <summary>
    ''' Flags one detail line, found by the activity's detail key, as used in a credit note. Once
    ''' UsadoNaNc is True, the marking updates and both note queries leave that line alone. The
    ''' result is True only when exactly one row changed, so an unknown key gives False.
    ''' </summary>
    Public Function ASSINALAR_COMO_JA_EXPORTADO(Id_Item_Venda80 As String) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Mytexto9 As String
        Dim MyTextoDoComando As String
        Dim Myclausula As String
        Dim MyAux As Integer

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Mytexto9 = "UsadoNaNc = True"

        Myclausula = Me.ChavePrimariaDetalhe & " = ?"
        MyTextoDoComando = "UPDATE " & NomeTabelaDetalhe & " SET " & Mytexto9 & " WHERE " & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@IdItemVenda", If(Id_Item_Venda80, ""))
        Reader = cmd.ExecuteReader
        ' RecordsAffected reports the rows changed by the UPDATE even though the command ran
        ' through ExecuteReader.
        MyAux = Reader.RecordsAffected
        cn.Close()

        If MyAux = 1 Then
            ASSINALAR_COMO_JA_EXPORTADO = True
        Else
            ASSINALAR_COMO_JA_EXPORTADO = False
        End If

    End Function

    ''' <summary>
    ''' Sets or clears MarcadoParaNc on one line of one sale. The UsadoNaNc = False condition keeps
    ''' lines already used in a note from changing, so calling it on such a line, or with a wrong
    ''' sale and item pair, returns False.
    ''' </summary>
    Public Function ASSINALAR_PARA_EXPORTAR_NA_NOTA(Codigo_Venda50 As String, Id_Item_Venda80 As String, Activar_ou_Desactivar50 As Boolean) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Mytexto9 As String
        Dim MyTextoDoComando As String
        Dim Myclausula As String
        Dim MyAux As Integer

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Mytexto9 = "MarcadoParaNc = ?" & ""

        Myclausula = "UsadoNaNc = False and " & Me.ChavePrimariaVenda & " = ? and " & Me.ChavePrimariaDetalhe & " = ?"
        MyTextoDoComando = "UPDATE " & NomeTabelaDetalhe & " SET " & Mytexto9 & " WHERE " & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        ' Parameters must be added in the order their ? marks appear: first the SET value, then
        ' the sale key, then the detail key. OleDb binds by position, not by the @ names.
        cmd.Parameters.AddWithValue("@Marcado", Activar_ou_Desactivar50)
        cmd.Parameters.AddWithValue("@CodigoVenda", If(Codigo_Venda50, ""))
        cmd.Parameters.AddWithValue("@IdItemVenda", If(Id_Item_Venda80, ""))
        Reader = cmd.ExecuteReader
        MyAux = Reader.RecordsAffected
        cn.Close()

        If MyAux = 1 Then

            ASSINALAR_PARA_EXPORTAR_NA_NOTA = True

        Else

            ASSINALAR_PARA_EXPORTAR_NA_NOTA = False

        End If

    End Function

    ''' <summary>
    ''' Applies the same marking to every unused line of the sale at once. For example, a sale with
    ''' 5 lines, 2 already used, updates 3 rows and returns True. A sale whose lines are all used,
    ''' or which has none, returns False.
    ''' </summary>
    Public Function ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA(Codigo_Venda50 As String, Activar_ou_Desactivar50 As Boolean) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Mytexto9 As String
        Dim MyTextoDoComando As String
        Dim Myclausula As String
        Dim MyAux As Integer

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Mytexto9 = "MarcadoParaNc = ?" & ""

        Myclausula = "UsadoNaNc = False and " & Me.ChavePrimariaVenda & " = ?"
        MyTextoDoComando = "UPDATE " & NomeTabelaDetalhe & " SET " & Mytexto9 & " WHERE " & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Marcado", Activar_ou_Desactivar50)
        cmd.Parameters.AddWithValue("@CodigoVenda", If(Codigo_Venda50, ""))
        Reader = cmd.ExecuteReader
        MyAux = Reader.RecordsAffected
        cn.Close()

        If MyAux >= 1 Then

            ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA = True

        Else

            ASSINALAR_TUDO_PARA_EXPORTAR_NA_NOTA = False

        End If

    End Function

    ''' <summary>
    ''' Unlike the note listing, this returns every line of the sale whatever its flags. It always
    ''' reads tb03DetalheVendaMercadorias with the merchandise column names, whatever activity the
    ''' constructor received.
    ''' </summary>
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(CodigoVenda50 As String) As List(Of VendasDetalhes)
        'Metodo que lista todos os vendasProdutoDetalhes de uma nota fiscal
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Mytexto1 As String
        Dim Mytexto2 As String
        Dim Mytexto3 As String
        Dim Mytexto4 As String
        Dim Mytexto5 As String
        Dim Myfields1 As String
        Dim MyTextoDoComando As String
        Dim Myclausula As String


        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        'Esta avariedade de campos é para carregar todos dados do vendasProdutoDetalhes
        Mytexto1 = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario,"
        Mytexto2 = "Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo,"
        Mytexto3 = "DataRegistoDiario, DesignacaoDoProduto, ValorDesconto,"
        Mytexto4 = "NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial,"
        Mytexto5 = "TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto,"
        Myfields1 = "MarcadoParaNc, TaxaDoDesconto"
        Dim Myfields2 As String = ""
        Myfields1 = Mytexto1 & Mytexto2 & Mytexto3 & Mytexto4 & Mytexto5 & Myfields1 & Myfields2
        ' Only the sale code filters the rows, so marked and already used lines are included too.
        Myclausula = " WHERE" & " CodigoVenda = ?"

        MyTextoDoComando = "SELECT " & Myfields1 & " FROM tb03DetalheVendaMercadorias" & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Reader = cmd.ExecuteReader

        Dim nRetorno As New List(Of VendasDetalhes)
        Dim j As Integer = 0

        While (Reader.Read())

            Dim MyItem As New VendasDetalhes(String_de_conexao_local80)

            MyItem.CodigoItem = Reader(0)
            MyItem.CodigoVenda = Reader(1)
            MyItem.CodigoProduto = Reader(2)
            MyItem.PU_Sem_Imposto = CDbl(Reader(3))
            MyItem.Quantidade = CInt(Reader(4))
            MyItem.CMV = CDbl(Reader(5))
            MyItem.IVA_Unitario = CDbl(Reader(6))
            MyItem.TaxaDoIva = CDbl(Reader(7))
            MyItem.DataRegisto = CDate(Reader(8))
            MyItem.NomeDoProduto = Reader(9)
            MyItem.DescontoParanada = CDbl(Reader(10))
            MyItem.NomeUnidade = Reader(11)
            MyItem.MotivoIse = Reader(12)
            MyItem.CodigoMotivo = Reader(13)
            MyItem.DescontoUnitario = Reader(14)
            MyItem.TempoGarantia = Reader(15)
            MyItem.CodigoImposto = Reader(16)
            MyItem.NomeImposto = Reader(17)
            MyItem.CodigoCatImposto = Reader(18)
            MyItem.MarcadoParaNc = Reader(19)
            MyItem.TaxaDesconto = Reader(20)
            ' Same derivation as in the note listing: unit price plus unit tax, then each unit
            ' value times Quantidade.
            MyItem.PU_Comm_Imposto = MyItem.PU_Sem_Imposto + MyItem.IVA_Unitario
            MyItem.Iva_Total = MyItem.IVA_Unitario * MyItem.Quantidade
            MyItem.PT_sem_IMPOSTO = MyItem.PU_Sem_Imposto * MyItem.Quantidade
            MyItem.PT_com_IMposto = MyItem.PU_Comm_Imposto * MyItem.Quantidade


            nRetorno.Add(MyItem)
            j += 1

        End While

        cn.Close()

        LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA = nRetorno

    End Function
    ''' <summary>
    ''' Inserts one merchandise line, then records each lot passed in against it. Numeracao comes
    ''' from BUSCAR_NOVA_NUMERACAO on the Numeracao column, and the item key is "It00" followed by
    ''' that number, so 7 gives "It007" and 12 gives "It0012".
    ''' </summary>
    Public Sub ADICIONAR1(CodigoVenda50 As String, CodigoProduto50 As String, Nome_do_produto50 As String, PU50 As Double, Quantidade50 As Integer, CmV50 As Double, Iva_Unitario50 As Double, tAXA_iMPOSTO50 As Double, Data50 As Date, Desconto_Unitario50 As String, Nome_da_Unidade50 As String, Motivo_da_Isencao50 As String, Codigo_motivo50 As String, Tempo_de_garantia50 As String, CodigoDoImposto50 As String, NomeDoImposto50 As String, Codigo_categoria_Imposto50 As String, Lista_de_Lotes50 As List(Of Torvalor.EmpresaGERAL.ItemDetalhe), TaxaDesconto50 As Double)
        'VENDA 1
        Dim Nemeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(Me.String_de_conexao_local80, "tb03DetalheVendaMercadorias", "Numeracao")
        Dim Numeracao_S As String

        Numeracao_S = "It00" & Nemeracao

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MYtexto1 As String
        Dim MYtexto2 As String
        Dim MYtexto3 As String
        Dim MYtexto4 As String
        Dim MyFledos As String
        Dim Myclausula_values As String
        Dim MyTextoDoComando As String

        cn.ConnectionString = Me.String_de_conexao_local80
        cn.Open()

        'Primeira String
        MYtexto1 = "Numeracao, CodigoItemVenda, CodigoVenda, CodigoProduto,"
        MYtexto2 = "PrecoUnitario, Quantidade, CMV, ImpostoDeConsumo,TaxaDoImpostoDeConsumo, DataRegistoDiario, "
        MYtexto3 = "DesignacaoDoProduto,ValorDesconto, NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, "
        MYtexto4 = "DescontoComercial, TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto, MarcadoParaNc, TaxaDoDesconto"
        ' The 22 columns must line up with the values list: 21 placeholders plus the literal False
        ' in the place of MarcadoParaNc, the 21st column. Every new line therefore starts
        ' unmarked, and the 21 parameters below must follow this column order.
        MyFledos = MYtexto1 & MYtexto2 & MYtexto3 & MYtexto4

        'Segunda String
        Dim MyStrrint1 As String = "?, ?, ?, ?,"
        Dim MyStrrint4 As String = "?, ?, ?, ?,"
        Dim MyStrrint6 As String = "?, ?, ?,"
        Dim MyStrrint5 As String = "?, ?, ?,"
        Dim MyStrrint3 As String = "?, ?, ?,"
        Dim MyStrrint2 As String = "?, ?, ?,"
        Dim MyStrrint7 As String = "False, ?"
        Myclausula_values = MyStrrint1 & MyStrrint4 & MyStrrint6 & MyStrrint5 & MyStrrint3 & MyStrrint2 & MyStrrint7

        'A Linha seguinte é igual em todas variações 
        MyTextoDoComando = "INSERT INTO tb03DetalheVendaMercadorias (" & MyFledos & ") VALUES (" & Myclausula_values & ")"

        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Numeracao", Nemeracao)
        cmd.Parameters.AddWithValue("@CodigoItemVenda", Numeracao_S)
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        cmd.Parameters.AddWithValue("@CodigoProduto", If(CodigoProduto50, ""))
        cmd.Parameters.AddWithValue("@PrecoUnitario", PU50)
        cmd.Parameters.AddWithValue("@Quantidade", Quantidade50)
        cmd.Parameters.AddWithValue("@CMV", CmV50)
        cmd.Parameters.AddWithValue("@ImpostoDeConsumo", Iva_Unitario50)
        cmd.Parameters.AddWithValue("@TaxaDoImpostoDeConsumo", tAXA_iMPOSTO50)
        ' The date is added with an explicit OleDbType.Date instead of letting AddWithValue infer
        ' the type.
        cmd.Parameters.Add("@DataRegistoDiario", OleDb.OleDbType.Date).Value = Data50
        cmd.Parameters.AddWithValue("@DesignacaoDoProduto", If(Nome_do_produto50, ""))
        ' ValorDesconto and DescontoComercial both receive the same Desconto_Unitario50 string.
        ' The listing methods read them back as DescontoParanada and DescontoUnitario.
        cmd.Parameters.AddWithValue("@ValorDesconto", If(Desconto_Unitario50, ""))
        cmd.Parameters.AddWithValue("@NomeUnidadeProduto", If(Nome_da_Unidade50, ""))
        cmd.Parameters.AddWithValue("@MotivoDaIsensao", If(Motivo_da_Isencao50, ""))
        cmd.Parameters.AddWithValue("@CodigoMotivo", If(Codigo_motivo50, ""))
        cmd.Parameters.AddWithValue("@DescontoComercial", If(Desconto_Unitario50, ""))
        cmd.Parameters.AddWithValue("@TempoDeGarantia", If(Tempo_de_garantia50, ""))
        cmd.Parameters.AddWithValue("@CodigoDoImposto", If(CodigoDoImposto50, ""))
        cmd.Parameters.AddWithValue("@NomeDoImposto", If(NomeDoImposto50, ""))
        cmd.Parameters.AddWithValue("@CodigoCategoriaImposto", If(Codigo_categoria_Imposto50, ""))
        cmd.Parameters.AddWithValue("@TaxaDoDesconto", TaxaDesconto50)
        ' The line is written and its connection closed before any lot is recorded. No transaction
        ' spans the two steps, so an error in the lot loop leaves the inserted line in place.
        Reader = cmd.ExecuteReader

        cn.Close()

        Dim S_ItemDetalhe As New Torvalor.EmpresaGERAL.ItemDetalhe(Me.String_de_conexao_local80)

        ' Every lot is linked to the new item key Numeracao_S. An empty list records no lots, and
        ' a Nothing list makes For Each raise an error after the line is already inserted.
        For Each MyItem As Torvalor.EmpresaGERAL.ItemDetalhe In Lista_de_Lotes50
            S_ItemDetalhe.ADICIONAR(MyItem.CodigoProduto, Numeracao_S, MyItem.Codigo_Lote, MyItem.Quantidade, MyItem.Preco_Compra)
        Next

    End Sub

    ''' <summary>
    ''' Adds QTD50 and CMV50 to the existing merchandise line matching all three keys, then merges
    ''' the lots. For example, a line with Quantidade 2 and CMV 80, called with 3 and 120, ends with
    ''' 5 and 200.
    ''' </summary>
    Public Sub INCREMENTAR_QUANTIDADE(Id_Item_Venda80 As String, Id_Venda50 As String, Id_Prod50 As String, QTD50 As Integer, CMV50 As Double, Lista_de_Lotes50 As List(Of Torvalor.EmpresaGERAL.ItemDetalhe))

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MYtexto9 As String
        Dim MyTextoDoComando As String
        Dim Myclausula As String
        Dim MyAux As Integer

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        MYtexto9 = "Quantidade = Quantidade + ?, CMV = CMV + ?"
        Myclausula = "CodigoItemVenda = ? and CodigoVenda = ? and CodigoProduto = ?"
        MyTextoDoComando = "UPDATE tb03DetalheVendaMercadorias SET" & " " & MYtexto9 & " WHERE " & Myclausula & ""
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Quantidade", QTD50)
        cmd.Parameters.AddWithValue("@CMV", CMV50)
        cmd.Parameters.AddWithValue("@IdItemVenda", If(Id_Item_Venda80, ""))
        cmd.Parameters.AddWithValue("@IdVenda", If(Id_Venda50, ""))
        cmd.Parameters.AddWithValue("@IdProduto", If(Id_Prod50, ""))
        Reader = cmd.ExecuteReader
        ' Lots are merged only when exactly one line changed. With no match, or with several, a
        ' message box appears and no lot is touched, although the UPDATE has already applied to
        ' any rows it matched. The connection stays open through the lot calls and is closed at
        ' the end.
        MyAux = Reader.RecordsAffected
        '===============ESTOQUE

        Dim S_ItemDetalhe As New Torvalor.EmpresaGERAL.ItemDetalhe(Me.String_de_conexao_local80)

        If MyAux = 1 Then
            For Each MyItem As Torvalor.EmpresaGERAL.ItemDetalhe In Lista_de_Lotes50 'Aqui, podrerá ser vários lotes numa q venda
                ' For each lot, the item either already holds it and its quantity is increased, or
                ' it does not and a new lot record is added under the same item key.
                If S_ItemDetalhe.ESTE_ITEM_JA_TEM_LOTE_AQUI(Id_Item_Venda80, MyItem.Codigo_Lote) Then
                    'Se já Existe o lote, seleccionamos apenas o indice do codigoDo item de uma venda com aquele lote
                    S_ItemDetalhe.INCREMENTAR_QUANTIDADE1(Id_Item_Venda80, MyItem.Codigo_Lote, MyItem.Quantidade)
                Else
                    'Aqui, já existe o item DE VENDA, mas não Existe este lote para aquele item de venda
                    'Sendo assim fazemos uma inserçao, obviamente, sobre o mesmo item/indice de venda
                    S_ItemDetalhe.ADICIONAR(MyItem.CodigoProduto, Id_Item_Venda80, MyItem.Codigo_Lote, MyItem.Quantidade, MyItem.Preco_Compra)
                End If

            Next

        Else
            MessageBox.Show("Falha ao tentar Incrementar!")
        End If
        '==Fim do Estoque
        cn.Close()

    End Sub

    'Esta corresponde a VENDAS 1
    Public Function EXCLUIR_ITEM1(CodigoProduto50 As String, Id_Item_Venda80 As String, User50 As String, UsuarioMesmo50 As String, Controlar_sock50 As Boolean, Historico50 As String) As Boolean
        'Quando VAI PARA DEVOLVER AO ESTOQUE, TEMOS UM BUG. VAI DESAPARECER O CODIGO_LOTE SE VENDAS É DE DUAS TABELAS
        'Devolver 1 item de venda Online ao estoque e voltar com os respectivos LOTES que já haviam sido informados como exiridos
        Dim S_ItemDetalhe As New Torvalor.EmpresaGERAL.ItemDetalhe(Me.String_de_conexao_local80)
        Dim Aux As Boolean = S_ItemDetalhe.DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoProduto50, Id_Item_Venda80, User50, UsuarioMesmo50, Controlar_sock50, Historico50)

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MyTextoDoComando As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        ' The line is deleted by CodigoItemVenda alone in the merchandise table. CodigoProduto50
        ' and the other arguments are used only for the stock return above.
        MyTextoDoComando = "DELETE FROM tb03DetalheVendaMercadorias" & " WHERE " & "CodigoItemVenda = ?"
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@IdItemVenda", If(Id_Item_Venda80, ""))
        Reader = cmd.ExecuteReader
        Dim i = Reader.RecordsAffected

        cn.Close()
        'No MYSQL o DELETE RETORNA > 0 // EM ACCESS, DELETE RETORNA 1 
        If i >= 1 Then
            EXCLUIR_ITEM1 = True
        Else
            EXCLUIR_ITEM1 = False
        End If

    End Function
    'A función abaixo recobra o código do item. O mais curioso é que ela for até na memória compartilhada, quer dizer que a classe pode ter métodos que vai compartilhar
    Public Function BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA(CodigoVenda50 As String, Codigo_Produto50 As String) As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MyTextoDoComando As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        MyTextoDoComando = "SELECT CodigoItemVenda FROM tb03DetalheVendaMercadorias" & " WHERE CodigoVenda = ? and CodigoProduto = ?"
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        cmd.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Reader = cmd.ExecuteReader
        Reader.Read()
        Dim CodigoItemVenda As String = Reader.GetString(0)

        cn.Close()
        BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA = CodigoItemVenda

    End Function

    ''' <summary>
    ''' Counts the merchandise lines with that sale and product. Together with
    ''' BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA, this lets a caller choose between
    ''' INCREMENTAR_QUANTIDADE on the existing line and ADICIONAR1 for a new one.
    ''' </summary>
    Public Function JA_EXISTE_ESTE_PRODUTO_NO_SEXTO(CodigoVenda50 As String, Codigo_Produto50 As String) As Boolean
        'Esta função devolerá dois só valores TRUE OU FALSE
        'TRUE = Já existe este produto na Venda 
        'FALSE= Nao está registado este Produto Nesta Venda
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MyTextoDoComando As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        MyTextoDoComando = "SELECT Count(CodigoProduto) FROM tb03DetalheVendaMercadorias" & " WHERE CodigoVenda = ? and CodigoProduto = ?"
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        cmd.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Reader = cmd.ExecuteReader
        Reader.Read()
        Dim i As Integer = Reader.GetInt32(0)

        cn.Close()
        'Retornamos: abaixo retorna o valor logico da expressao
        JA_EXISTE_ESTE_PRODUTO_NO_SEXTO = i > 0

    End Function
    ''' <summary>
    ''' Searches every sale, not a single one. A line removed by EXCLUIR_ITEM1 no longer counts,
    ''' because that method deletes the row.
    ''' </summary>
    Public Function ALGUMA_VEZ_JA_FOI_VENDIDO(Codigo_Produto50 As String) As Boolean
        'Esta função devolerá dois só valores TRUE OU FALSE
        'TRUE = Sim já foi este produto
        'FALSE= Não foi Vendido
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Clausula_Where As String
        Dim MyTextoDoComando As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Clausula_Where = " WHERE CodigoProduto = ?"
        MyTextoDoComando = "SELECT Count(CodigoProduto) FROM tb03DetalheVendaMercadorias" & Clausula_Where
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Reader = cmd.ExecuteReader
        Reader.Read()
        Dim i As Integer = Reader.GetInt32(0)

        cn.Close()
        'Retornamos: abaixo retorna o valor logico da expressao... if i>0 then True
        ALGUMA_VEZ_JA_FOI_VENDIDO = i > 0

    End Function

    ''' <summary>
    ''' Counts lines, not units: a sale with one line of Quantidade 10 and another of Quantidade 2
    ''' returns 2, and a sale with no lines returns 0.
    ''' </summary>
    Public Function QUANTOS_ITENS_TEM_ESTA_VENDA(Codigo_vENDA50 As String) As Integer
        'Retorna a quantidade de itens que tem esta venda
        'Significa que se retornar 1, esta Venda só terá 1 produto
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim Clausula_Where As String
        Dim MyTextoDoComando As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        Clausula_Where = " WHERE CodigoVenda = ?"
        MyTextoDoComando = "SELECT Count(CodigoVenda) FROM tb03DetalheVendaMercadorias" & Clausula_Where
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(Codigo_vENDA50, ""))
        Reader = cmd.ExecuteReader
        Reader.Read()
        Dim i As Integer = Reader.GetInt32(0)

        cn.Close()
        QUANTOS_ITENS_TEM_ESTA_VENDA = i

    End Function
    ''' <summary>
    ''' Sums (PrecoUnitario - DescontoComercial) × Quantidade over the sale's merchandise lines. For
    ''' example, rows (100 - 10) × 2 = 180 and (50 - 0) × 1 = 50 give 230. No tax is added, and a
    ''' sale without lines returns 0.
    ''' </summary>
    Public Function BUSCAR_PRECO_TOTAL_DE_UMA_VENDA(CodigoVenda50 As String) As Double

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader
        Dim MySeleccao As String
        Dim MyTextoDoComando As String

        cn.ConnectionString = String_de_conexao_local80
        cn.Open()

        MySeleccao = "PrecoUnitario, Quantidade, DescontoComercial"
        MyTextoDoComando = "SELECT " & MySeleccao & " FROM tb03DetalheVendaMercadorias WHERE CodigoVenda = ?"
        cmd.CommandText = MyTextoDoComando
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoVenda", If(CodigoVenda50, ""))
        Reader = cmd.ExecuteReader

        Dim PREcoTotal As Double = 0
        Dim PrecoUnitario As Double
        Dim Desconto As Double
        Dim Quantidade As Integer
        Dim MyTotalLinha As Double

        While Reader.Read
            ' GetDouble and GetInt32 need the provider to return these columns as exactly those
            ' types, or the read fails.
            PrecoUnitario = Reader.GetDouble(0)
            Quantidade = Reader.GetInt32(1)
            Desconto = Reader.GetDouble(2)

            MyTotalLinha = (PrecoUnitario - Desconto) * Quantidade
            PREcoTotal = PREcoTotal + MyTotalLinha
        End While

        cn.Close()

        BUSCAR_PRECO_TOTAL_DE_UMA_VENDA = PREcoTotal

    End Function

End Class
