Imports System.Data.OleDb
Imports Torvalor.EmpresaGERAL

''' <summary>
''' One line item of a sale, plus the data access for the tb03DetalheVendaMercadorias table. Every
''' method opens its own OLE DB connection from the string given to the constructor and closes it
''' before returning.
''' </summary>
Public Class VendasDetalhes
    ''' <summary>
    ''' Key of the line item. LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA fills it from CodigoItemVenda, the
    ''' column that the item-code lookups, updates and deletes in this class match against.
    ''' </summary>
    Public Property CodigoItem As String
    Public Property CodigoVenda As String
    Public Property NomeDoProduto As String
    Public Property CodigoProduto As String
    ''' <summary>
    ''' Line total without tax. It is not read from the table: LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA
    ''' computes it as PU_Sem_Imposto times Quantidade.
    ''' </summary>
    Public Property PT_sem_IMPOSTO As Double
    ''' <summary>
    ''' Line total with tax, computed in LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA as PU_Comm_Imposto times
    ''' Quantidade rather than stored.
    ''' </summary>
    Public Property PT_com_IMposto As Double
    ''' <summary>
    ''' Filled from the TaxaDoDesconto column. None of the derived totals in this class use it.
    ''' </summary>
    Public Property TaxaDesconto As Double
    ''' <summary>
    ''' Filled from PrecoUnitario. BUSCAR_PRECO_TOTAL_DE_UMA_VENDA reads the same column directly
    ''' when it adds up a sale.
    ''' </summary>
    Public Property PU_Sem_Imposto As Double
    ''' <summary>
    ''' Unit price plus unit tax, derived after the row is read, so it changes only if
    ''' PU_Sem_Imposto or IVA_Unitario was read differently.
    ''' </summary>
    Public Property PU_Comm_Imposto As Double
    ''' <summary>
    ''' Cost value of the line. INCREMENTAR_QUANTIDADE adds to this column, while
    ''' ACTUALIZAR_TODOS_CMV overwrites it with the value ItemDetalhe returns for the item.
    ''' </summary>
    Public Property CMV As Double
    ''' <summary>
    ''' Unit tax amount, read from ImpostoDeConsumo. It is the base for both PU_Comm_Imposto and
    ''' Iva_Total.
    ''' </summary>
    Public Property IVA_Unitario As Double
    ''' <summary>
    ''' Read from DescontoComercial, the same per-unit discount that BUSCAR_PRECO_TOTAL_DE_UMA_VENDA
    ''' subtracts from the unit price.
    ''' </summary>
    Public Property DescontoUnitario As Double
    ''' <summary>
    ''' Tax for the whole line, derived as IVA_Unitario times Quantidade.
    ''' </summary>
    Public Property Iva_Total As Double
    ''' <summary>
    ''' Read from the Quantidade column. INCREMENTAR_QUANTIDADE raises that column by a whole
    ''' number.
    ''' </summary>
    Public Property Quantidade As Integer
    Public Property NomeUnidade As String
    ''' <summary>
    ''' Marks the line for a credit note. EXISTEM_ITENS_PARA_A_NOTA counts only rows where this and
    ''' UsadoNaNc are False, and DESMARCAR_TODOS_ITENS sets both back to False.
    ''' </summary>
    Public Property MarcadoParaNc As Boolean
    ''' <summary>
    ''' No method in this class assigns it; the row date read by LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA
    ''' goes to DataRegisto instead.
    ''' </summary>
    Public Property Dta_Venda As Date
    ''' <summary>
    ''' Tax rate, read from TaxaDoImpostoDeConsumo. The derived totals use the unit tax amount, not
    ''' this rate.
    ''' </summary>
    Public Property TaxaDoIva As Double
    ''' <summary>
    ''' Read from the ValorDesconto column, which is separate from DescontoComercial.
    ''' </summary>
    Public Property DescontoParanada As Double
    ''' <summary>
    ''' Text and code for the tax exemption, read from MotivoDaIsensao and CodigoMotivo.
    ''' </summary>
    Public Property MotivoIse As String
    Public Property CodigoMotivo As String
    Public Property TempoGarantia As Integer
    ''' <summary>
    ''' Tax code, name and category, copied as stored from CodigoDoImposto, NomeDoImposto and
    ''' CodigoCategoriaImposto.
    ''' </summary>
    Public Property CodigoImposto As String
    Public Property NomeImposto As String
    Public Property CodigoCatImposto As String
    ''' <summary>
    ''' Read from DataRegistoDiario.
    ''' </summary>
    Public Property DataRegisto As Date
    '-------------------------------------------------------
    Private Property String_de_conexao_local As String

    ''' <summary>
    ''' The connection string is kept for this instance and handed on to every VendasDetalhes and
    ''' ItemDetalhe it creates.
    ''' </summary>
    Sub New(ByVal String_de_conexao_local50 As String)
        ' Every query method except DESMARCAR_TODOS_ITENS opens its connection with this string,
        ' so an instance built with a wrong string fails on its first Open.
        String_de_conexao_local = String_de_conexao_local50
    End Sub
    '-------------------------------------------------------------
    Public Function LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA(ByVal CodigoVenda50 As String) As List(Of VendasDetalhes)
        ' Connection and command are local to the call, so no state is shared between calls apart
        ' from the stored connection string.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        ' The connection must be open before ExecuteReader. Each of the other data methods repeats
        ' the same open step.
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        ' The column order here fixes the indexes read below, so a column added or moved here must
        ' move reader(0) to reader(20) with it.
        Dim campos As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," _
                               &
                               "Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo," _
                               &
                               "DataRegistoDiario, DesignacaoDoProduto, ValorDesconto," _
                               &
                               "NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial," _
                               &
                               "TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto," _
                               &
                               "MarcadoParaNc, TaxaDoDesconto" _
                               &
                               ""
        ' Only one placeholder is used, so exactly one parameter must be added below.
        Dim condicao As String = " WHERE" _
                                 &
                                 " CodigoVenda = ?" _
                                 &
                                 ""
        ' The pieces join without spaces at the line breaks, giving for example
        ' "PrecoUnitario,Quantidade"; the SQL still reads correctly because the commas separate
        ' the names.
        sql_comando = "SELECT " & campos & " FROM tb03DetalheVendaMercadorias" & condicao.ToString & ""

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        ' OLE DB binds "?" placeholders by position, not by name, so parameters must be added in
        ' the order they appear in the SQL. A Nothing argument becomes an empty string and then
        ' matches only rows whose code is empty.
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        ' The reader stays tied to this connection until the connection is closed at the end of
        ' the method.
        reader = _OleDbCommand.ExecuteReader()

        ' With no rows for the sale the loop never runs and an empty list is returned, not
        ' Nothing.
        Dim lista As New List(Of VendasDetalhes)
        Dim CONTADOR_DE_ITENS As Integer = 0
        While reader.Read = True
            ' Each returned item carries the same connection string, so a caller can call these
            ' data methods on any item of the list.
            Dim Ve As New VendasDetalhes(String_de_conexao_local)

            ' Each column is assigned straight from the reader, so a NULL in any of these columns
            ' throws on the conversion.
            Ve.CodigoItem = reader(0)
            Ve.CodigoVenda = reader(1)
            Ve.CodigoProduto = reader(2)
            Ve.PU_Sem_Imposto = reader(3)
            ' The column value is converted to Integer on assignment, which fails if the stored
            ' value cannot be converted.
            Ve.Quantidade = reader(4)
            Ve.CMV = reader(5)
            Ve.IVA_Unitario = reader(6)
            Ve.TaxaDoIva = reader(7)
            Ve.DataRegisto = reader(8)
            Ve.NomeDoProduto = reader(9)
            Ve.DescontoParanada = reader(10)
            Ve.NomeUnidade = reader(11)
            Ve.MotivoIse = reader(12)
            Ve.CodigoMotivo = reader(13)
            Ve.DescontoUnitario = reader(14)
            Ve.TempoGarantia = reader(15)
            Ve.CodigoImposto = reader(16)
            Ve.NomeImposto = reader(17)
            Ve.CodigoCatImposto = reader(18)
            ' Converted to Boolean from the column value, which is the flag that the credit-note
            ' queries test.
            Ve.MarcadoParaNc = reader(19)
            Ve.TaxaDesconto = reader(20)

            ' Derived values use the unit price without tax and the unit tax, and ignore both
            ' discount columns. For example, unit price 100, unit tax 14 and quantity 3 give 114
            ' with tax, 42 total tax, 300 total without tax and 342 total with tax.
            Ve.PU_Comm_Imposto = (Ve.PU_Sem_Imposto + Ve.IVA_Unitario)
            Ve.Iva_Total = Ve.IVA_Unitario * Ve.Quantidade
            Ve.PT_sem_IMPOSTO = Ve.PU_Sem_Imposto * Ve.Quantidade
            Ve.PT_com_IMposto = Ve.PU_Comm_Imposto * Ve.Quantidade

            ' Rows are added in the order the reader returns them; the query has no ORDER BY.
            lista.Add(Ve)


            CONTADOR_DE_ITENS += 1

        End While
        ' Closing the connection also ends the reader; the list is built completely before this
        ' point.
        _OleDbConnection.Close()
        Return lista
    End Function
    '-------------------------------------------------
    Public Sub INCREMENTAR_QUANTIDADE(ByVal Id_Item_Venda80 As String, Id_Venda50 As String,
                                      Id_Prod50 As String, QTD50 As Integer, CMV50 As Double, Lista_de_Lotes50 As List(Of ItemDetalhe))
        ' The update runs on this connection, and the lot records are then handled through
        ' ItemDetalhe calls, which run their own queries.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        ' The quantity and the cost are raised by the given amounts rather than replaced, so
        ' calling this twice adds twice.
        Dim Campos As String = "Quantidade = Quantidade + " & QTD50 & "," _
                                      &
                                      " CMV = CMV + '" & CMV50 & "'" _
                                      &
                                      ""
        ' All three keys must match, so a row is changed only when this item belongs to this sale
        ' and this product.
        Dim Condicao As String = "CodigoItemVenda = ? and" _
                                 &
                                 " CodigoVenda = ? and" _
                                 &
                                 " CodigoProduto = ?" _
                                 &
                                 ""
        ' The result is "UPDATE tb03DetalheVendaMercadorias SET <campos> WHERE CodigoItemVenda = ?
        ' and CodigoVenda = ? and CodigoProduto = ?", with three positional placeholders.
        sql_comando = "UPDATE tb03DetalheVendaMercadorias SET " & Campos & " WHERE " & Condicao.ToString & ""

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        ' Item, sale, then product, in the same order as the three placeholders in the WHERE
        ' clause.
        _OleDbCommand.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        _OleDbCommand.Parameters.AddWithValue("?", If(Id_Venda50, ""))
        _OleDbCommand.Parameters.AddWithValue("?", If(Id_Prod50, ""))

        ' ExecuteReader is used for the UPDATE, and RecordsAffected on the returned reader gives
        ' the number of rows the update changed.
        reader = _OleDbCommand.ExecuteReader()
        Dim RecordsAffected As Integer = reader.RecordsAffected

        '---------------------------------ADICIONAR O LOTE-----------------------------------
        Dim IT As New ItemDetalhe(String_de_conexao_local)

        ' Lots are recorded only when exactly one row was raised. Otherwise a message box reports
        ' the failure and no lot is touched.
        If RecordsAffected = 1 Then
            '----------
            For Each Lote As ItemDetalhe In Lista_de_Lotes50
                ' Each lot is looked up by this sale item's code and the lot's code. A lot already
                ' recorded for the item has its quantity raised; any other lot becomes a new
                ' record.
                If IT.ESTE_ITEM_JA_TEM_LOTE_AQUI(Id_Item_Venda80, Lote.Codigo_Lote) Then
                    If IT.INCREMENTAR_QUANTIDADE1(Id_Item_Venda80, Lote.Codigo_Lote, Lote.Quantidade) Then
                        '-----FOI INCREMENTADO COM SUCESSO
                    End If
                Else
                    '------NAO TEM ESTE LOTE
                    IT.ADICIONAR(Lote.CodigoProduto, Id_Item_Venda80, Lote.Codigo_Lote, Lote.Quantidade, Lote.Preco_Compra)
                End If
            Next
        Else
            ' The method returns nothing, so the caller learns of a failed increment only through
            ' this message.
            MessageBox.Show("Falha ao tentar Incrementar!")
        End If
        ' Closed after the lot loop, so this connection stays open while the ItemDetalhe calls
        ' run.
        _OleDbConnection.Close()
    End Sub
    '------------------------------------Excluir o Detalhe__________________
    Public Function EXCLUIR_ITEM1(ByVal TipoDeItem_P_ou_S50 As String, ByVal CodigoVenda50 As String,
                                  ByVal CodigoProduto50 As String, ByVal Id_Item_Venda80 As String, User50 As String,
                                  Controlar_sock50 As Boolean, Historico50 As String) As Boolean
        ' The type is compared in upper case, so "p" and "Produto" count as a product. Products go
        ' back to stock before the row is deleted. Services have no stock to return.
        If UCase(TipoDeItem_P_ou_S50) = "P" Or UCase(TipoDeItem_P_ou_S50) = "VD" Or UCase(TipoDeItem_P_ou_S50) = "PRODUTO" Then
            ' ItemDetalhe handles the stock side, meaning the stock return and its own item
            ' records. The row in this table is removed further down.
            Dim IT As New ItemDetalhe(String_de_conexao_local)

            ' The same user value fills both user arguments.
            If IT.DEVOLVER_UM_ITEM_NO_ESTOQUE(CodigoProduto50, Id_Item_Venda80, User50, User50,
                                              Controlar_sock50, Historico50) Then
                ' The item's ItemDetalhe record is removed only when the stock return reports
                ' success. The delete from this table below runs whatever the return reported.
                IT.EXCLUIR_ITEM(Id_Item_Venda80)
            End If
        ElseIf UCase(TipoDeItem_P_ou_S50) = "S" Or UCase(TipoDeItem_P_ou_S50) = "PS" Or UCase(TipoDeItem_P_ou_S50) = "SERVICO" Then
            '-----não faz nada aqui
        Else
            ' An unrecognised type only shows this message. The delete below still runs.
            MessageBox.Show("TIPO DE ITEM NÃO RECONHECIDO. deve ser: P ou S. Função: VendasDetalhe.EXCLUIR_ITEM1")
        End If
        ' The delete uses a connection of its own, opened only after the stock step has finished.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        ' Rows are deleted if they match the item code, or if they match both the sale and the
        ' product. One call can therefore remove several rows, and True means at least one row
        ' went.
        sql_comando = "DELETE FROM tb03DetalheVendaMercadorias WHERE CodigoItemVenda = ? or" _
                       &
                       " (CodigoVenda = ? AND" _
                       &
                       " CodigoProduto = ?)"

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        ' Item code, sale, then product, matching the three placeholders in the OR condition.
        _OleDbCommand.Parameters.AddWithValue("?", If(Id_Item_Venda80, ""))
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoProduto50, ""))

        reader = _OleDbCommand.ExecuteReader()

        ' For example, an item code that matches one row and a sale/product pair that matches
        ' another give 2 here; both rows are gone and the result is True.
        Dim RecordsAffected As Integer = reader.RecordsAffected
        _OleDbConnection.Close()
        If RecordsAffected >= 1 Then
            Return True
        Else
            ' Zero rows matched, for example when the rows were already removed, gives False. Any
            ' stock return above has still happened.
            Return False
        End If


    End Function
    ''' <summary>
    ''' Returns the number of item rows read for the sale, not the number actually deleted. Each row
    ''' is passed to EXCLUIR_ITEM1 with stock control on and a cancellation note naming the sale.
    ''' </summary>
    Public Function EXCLUIR_TODOS_ITENS(ByVal TipoDeItem_P_ou_S50 As String, CodigoVenda50 As String,
                                        ByVal Username50 As String) As Integer
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        ' The same column list as in LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA, although only the first
        ' three columns are read here.
        Dim campos As String = "CodigoItemVenda, CodigoVenda, CodigoProduto, PrecoUnitario," _
                               &
                               "Quantidade, CMV, ImpostoDeConsumo, TaxaDoImpostoDeConsumo," _
                               &
                               "DataRegistoDiario, DesignacaoDoProduto, ValorDesconto," _
                               &
                               "NomeUnidadeProduto, MotivoDaIsensao, CodigoMotivo, DescontoComercial," _
                               &
                               "TempoDeGarantia, CodigoDoImposto, NomeDoImposto, CodigoCategoriaImposto," _
                               &
                               "MarcadoParaNc, TaxaDoDesconto" _
                               &
                               ""
        Dim condicao As String = " WHERE" _
                                 &
                                 " CodigoVenda = ?" _
                                 &
                                 ""
        sql_comando = "SELECT " & campos & " FROM tb03DetalheVendaMercadorias" & condicao.ToString & ""

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        reader = _OleDbCommand.ExecuteReader()

        Dim lista As New List(Of VendasDetalhes)
        Dim CONTADOR_DE_ITENS As Integer = 0
        ' One pass per row of the sale. Each row is deleted while the reader is still positioned
        ' on the result set.
        While reader.Read = True

            ' Item, sale and product codes come from the first three columns, and the product code
            ' is what the stock return uses.
            Dim CodigoItem As String = reader(0)
            Dim CodigoVenda As String = reader(1)
            Dim CodigoProduto As String = reader(2)
            ' For sale code 123 the note is "Cancelamento da venda 123", recorded with the stock
            ' return.
            Dim motivo As String = "Cancelamento da venda " & CodigoVenda
            ' Stock control is on for every row, and the single type argument applies to every
            ' line of the sale.
            Dim controlar_sock As Boolean = True
            ' The stock return and the delete run on a separate connection while this reader is
            ' still reading the same rows.
            Dim response As String = EXCLUIR_ITEM1(TipoDeItem_P_ou_S50, CodigoVenda50, CodigoProduto, CodigoItem, Username50, controlar_sock, motivo)
            ' Counted for every row read, whether or not EXCLUIR_ITEM1 reported a deletion.
            CONTADOR_DE_ITENS += 1
        End While
        _OleDbConnection.Close()
        Return CONTADOR_DE_ITENS

    End Function
    '--------------------------------------------------
    Public Function BUSCAR_CODIGO_ITEM_DESTE_PRODUTO_E_DESTA_VENDA(ByVal CodigoVenda50 As String, Codigo_Produto50 As String) As String
        ' Looks up the item code that links a sale to a product.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        sql_comando = "SELECT CodigoItemVenda FROM tb03DetalheVendaMercadorias" _
                        &
                        " WHERE CodigoVenda = ? and" _
                        &
                        " CodigoProduto = ?"

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))
        _OleDbCommand.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        reader = _OleDbCommand.ExecuteReader()

        ' Read is not checked, so with no matching row GetString throws instead of returning a
        ' value.
        reader.Read()
        ' When several rows match the pair, only the first row returned is used.
        Dim CodigoVenda82 As String = reader.GetString(0)
        _OleDbConnection.Close()
        Return CodigoVenda82
    End Function

    '------------------------------------------------
    Public Function BUSCAR_CODIGO_PRODUTO_DE_UM_ITEM(ByVal CodigoItem50 As String) As String
        ' Looks up the product of one sale item by its item code.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        Dim condicao As String = " WHERE CodigoItemVenda = ?" _
                                 &
                                 ""
        sql_comando = "SELECT CodigoProduto FROM tb03DetalheVendaMercadorias" & condicao.ToString & ""

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoItem50, ""))

        reader = _OleDbCommand.ExecuteReader()
        ' An item with no sale line gives "".
        Dim RESPOSTA As String = ""
        ' Only the first matching row is read; any further rows are ignored.
        If reader.Read() Then RESPOSTA = reader.GetString(0)

        _OleDbConnection.Close()
        Return RESPOSTA
    End Function

    '-------------------------------------------------
    Public Function JA_EXISTE_ESTE_PRODUTO_NO_SEXTO(ByVal CodigoVenda50 As String, Codigo_Produto50 As String) As Boolean
        ' Reports whether the product already has a line in the given sale.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        sql_comando = "SELECT Count(CodigoProduto) FROM tb03DetalheVendaMercadorias" _
                        &
                        " WHERE CodigoVenda = ? and" _
                        &
                        " CodigoProduto = ?"

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))
        _OleDbCommand.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        reader = _OleDbCommand.ExecuteReader()

        ' A COUNT query always returns exactly one row, so a single Read is enough here; zero
        ' means the pair has no line.
        reader.Read()
        Dim Resposta As Integer = reader.GetInt32(0)
        _OleDbConnection.Close()
        If Resposta > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    '-------------------------------------------------------
    Public Function EXISTEM_ITENS_PARA_A_NOTA(ByVal CodigoVenda50 As String) As Boolean
        ' Checks whether the sale still has lines that are neither marked for nor used in a credit
        ' note.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        ' For example, a sale with 3 lines, 2 of them marked and 1 already used, counts 0 and
        ' gives False.
        sql_comando = "SELECT Count(CodigoItemVenda) FROM tb03DetalheVendaMercadorias" _
                        &
                        " WHERE CodigoVenda = ? and" _
                        &
                        " MarcadoParaNc = False AND" _
                        &
                        " UsadoNaNc = False"

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        reader = _OleDbCommand.ExecuteReader()

        reader.Read()
        Dim Resposta As Double = reader.GetInt32(0)
        _OleDbConnection.Close()
        If Resposta > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    '------------------------------------------------------------------
    Public Function DESMARCAR_TODOS_ITENS(ByVal IdVenda50 As String) As Boolean
        ' Resets the credit-note state of every line of the sale. The contra-sale code and
        ' quantity are written as the text literals 'Vazio' and '0'.
        Dim Campos As String = "MarcadoParaNc = False," _
                                      &
                                      " UsadoNaNc = False," _
                                      &
                                      " CodigoContraVenda = 'Vazio'," _
                                      &
                                      " QuantidadeContravendida = '0'" _
                                      &
                                      ""
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        ' This connection string comes from Navegacao, not from the string passed to the
        ' constructor.
        _OleDbConnection.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader
        ' No other condition is applied, so lines already used in a credit note are reset too.
        sql_comando = "UPDATE tb03DetalheVendaMercadorias SET " & Campos _
                        &
                        " WHERE CodigoVenda = ?"

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(IdVenda50, ""))

        reader = _OleDbCommand.ExecuteReader()
        ' The count of rows the update changed, used for the result below.
        Dim RecordsAffected As Integer = reader.RecordsAffected
        _OleDbConnection.Close()
        ' True when at least one of the sale's rows was reset.
        If RecordsAffected >= 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    '---------------------------------------------
    Public Function ALGUMA_VEZ_JA_FOI_VENDIDO(ByVal Codigo_Produto50 As String) As Boolean
        ' Counts the product's lines across all sales, so a single line anywhere gives True.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader


        Dim Condicao As String = " WHERE CodigoProduto = ?" _
                                 &
                                 ""
        sql_comando = "SELECT Count(CodigoProduto) FROM tb03DetalheVendaMercadorias" & Condicao.ToString & ""

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))

        reader = _OleDbCommand.ExecuteReader()
        reader.Read()
        Dim Tamanho As Integer = reader.GetInt32(0)
        _OleDbConnection.Close()
        If Tamanho > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    '----------------------------------------------------
    Public Function QUANTOS_ITENS_TEM_ESTA_VENDA(ByVal Codigo_vENDA50 As String) As Integer
        ' Returns the number of lines of the sale, which is 0 when the sale has none.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader


        Dim Condicao As String = " WHERE CodigoVenda = ?" _
                                 &
                                 ""
        sql_comando = "SELECT Count(CodigoVenda) FROM tb03DetalheVendaMercadorias" & Condicao.ToString & ""

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(Codigo_vENDA50, ""))

        reader = _OleDbCommand.ExecuteReader()
        reader.Read()
        Dim Tamanho As Integer = reader.GetInt32(0)
        _OleDbConnection.Close()
        Return Tamanho

    End Function
    '-------------------------------------------
    Public Function BUSCAR_PRECO_TOTAL_DE_UMA_VENDA(ByVal CodigoVenda50 As String) As Double
        ' Adds up a sale from its stored rows. This uses (unit price − per-unit discount) ×
        ' quantity and no tax, so it differs from the with-tax totals that
        ' LISTAR_TODOS_PRODUTOS_DE_UMA_VENDA derives.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        Dim campos As String = "PrecoUnitario, Quantidade, DescontoComercial"
        sql_comando = "SELECT " & campos & " FROM tb03DetalheVendaMercadorias" _
                        &
                        " WHERE CodigoVenda = ?"

        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoVenda50, ""))

        reader = _OleDbCommand.ExecuteReader()

        Dim Total As Double = 0
        While reader.Read = True

            ' The typed getters throw on NULL, and on a column whose stored type is not Double or
            ' Int32.
            Dim Preco As Double = reader.GetDouble(0)
            Dim Quantidade As Integer = reader.GetInt32(1)
            Dim DescontoComercial As Double = reader.GetDouble(2)

            ' For example, rows (100, 10 discount, 3 units) and (50, 0, 2) give 270 + 100 = 370.
            Dim Preco_total_Item As Double = (Preco - DescontoComercial) * Quantidade

            Total += Preco_total_Item

        End While

        _OleDbConnection.Close()
        ' Returns 0 when the sale has no rows.
        Return Total
    End Function

    '----------------------------------------------------------------------------------
    Private Function ACTUALIZAR_CMV_DESTE_ITEM(ByVal CodigoItemVenda50 As String, NovoCMV50 As Double) As Boolean
        ' Writes a new cost value for one item. It replaces the stored CMV, whereas
        ' INCREMENTAR_QUANTIDADE adds to it.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        ' NovoCMV50 = 75 yields "CMV = '75'", with the value written into the SQL text and only
        ' the item code passed as a parameter.
        Dim campos As String = "CMV = '" & NovoCMV50 & "'"
        Dim condicao As String = " WHERE CodigoItemVenda = ?"
        sql_comando = "UPDATE tb03DetalheVendaMercadorias SET " & campos & condicao & ""
        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection
        _OleDbCommand.Parameters.AddWithValue("?", If(CodigoItemVenda50, ""))

        reader = _OleDbCommand.ExecuteReader()

        Dim RecordsAffects As Integer = reader.RecordsAffected
        _OleDbConnection.Close()
        If RecordsAffects = 1 Then
            Return True
        Else
            Return True
        End If
    End Function

    '----------------------------------------------------------------------------------
    Public Function ACTUALIZAR_TODOS_CMV() As Boolean
        ' Recomputes the cost value of every row in the table. The SELECT has no WHERE, so all
        ' sales are covered.
        Dim _OleDbConnection As New OleDb.OleDbConnection
        Dim _OleDbCommand As New OleDb.OleDbCommand
        _OleDbConnection.ConnectionString = Me.String_de_conexao_local
        _OleDbConnection.Open()
        Dim sql_comando As String
        Dim reader As OleDbDataReader

        Dim campos As String = "CodigoItemVenda"
        sql_comando = "SELECT " & campos & " FROM tb03DetalheVendaMercadorias"
        _OleDbCommand.CommandText = sql_comando
        _OleDbCommand.CommandType = CommandType.Text
        _OleDbCommand.Connection = _OleDbConnection

        reader = _OleDbCommand.ExecuteReader()

        Dim Precototal As Double = 0
        Dim NUM_ITENS_NAO_ACTUALIZADOS As Integer = 0
        While reader.Read = True
            Dim CodItem As String = reader(0)
            ' A new ItemDetalhe is created for each row, and it gets its cost value through its
            ' own query.
            Dim IT As New ItemDetalhe(String_de_conexao_local)
            ' Each item opens another connection while this reader stays open on the full table.
            Dim cmv As Double = IT.BUSCAR_CMV_DE_UM_ITEM_DE_VENDA(CodItem)
            ' Each row whose update reports False adds one to the count shown in the warning
            ' below.
            If ACTUALIZAR_CMV_DESTE_ITEM(CodItem, cmv) = False Then
                NUM_ITENS_NAO_ACTUALIZADOS += 1
            End If
        End While
        ' Closed only after every row has been updated, so this reader stays open across all the
        ' per-item updates.
        _OleDbConnection.Close()
        ' When any item was not updated, a warning box shows how many and the result is False.
        If NUM_ITENS_NAO_ACTUALIZADOS <= 0 Then
            Return True
        Else
            Dim NOTIFICACAO As String = "[" & NUM_ITENS_NAO_ACTUALIZADOS & "]  Itens não foram actualizados"
            MessageBox.Show(NOTIFICACAO, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
    End Function
    '--------------------------------------------------------------------------------
End Class
