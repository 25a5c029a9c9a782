''' <summary>
''' Reads and writes records of the tb08KilapiRecebido table, along with one lookup joining
''' tb08KilapiDado and tb01Clientes, through OleDb, and maps result rows onto instances of this same
''' class. The connection string given to the constructor is the only state the methods share: each
''' method opens its own connection with it, runs one command, copies the fields it needs and closes
''' the connection. A record's life runs through ADICIONAR122, which creates it with ValorResidual
''' equal to ValorKilapi, then DIMINUIR_VALOR_RESIDUAL1, which lowers that residual as payments
''' arrive, and ANULAR_POR_CODIGO_AGT, which marks it cancelled. The query methods read that same
''' residual to report debt per supplier or whether a payment already happened.
''' </summary>
Public Class KilapiRecebido222


    Property NumeroOrdem As Integer
    Property AnoFiscal As Integer
    Property CodigoKilapi As String
    Property Historico As String
    Property CodigoFornecedor As String
    Property NomeFornecedor As String
    Property ValorKilapi As Double
    Property TaxaJuros As String
    Property PrazoEmDias As Integer
    Property DataRegisto As Date
    Property IdDocumentoAGT As String
    Property NomeDeUsuario As String

    Property Anulado As Boolean
    Property ValorResidualCalculado As Double
    ''' <summary>
    ''' Filled from the ValorResidual column as it stands in the table at read time.
    ''' </summary>
    Property ValorResidualEstatico As Double
    Property CodigoCategoria As String
    Property NomeCategoria As String
    Property LancamentoManual As Boolean
    Property ValorJaPago As Double
    Property Estado As String
    Property PercentagemPaga As Double
    ''' <summary>
    ''' Set once by the constructor and handed on to every instance built by the listing methods, so
    ''' those rows can run queries against the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String


    Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Fills a new instance from the first row whose CodigoKilapiRecebido equals the argument; a
    ''' Nothing argument is sent as an empty string.
    ''' </summary>
    Function BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI(IdkILAPI50 As String) As KilapiRecebido222

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        'SQL
        Dim Parte_1A As String
        Dim Parte_1B As String
        Dim Parte_1C As String
        Parte_1A = "K.AnoEconomico, K.CodigoKilapiRecebido, K.Historico,"
        Parte_1B = "K.CodigoFornecedor, K.ValorKilapi, K.TaxaJuros, K.PrazoEmDias, K.DataRegistoDiario,"
        Parte_1C = "K.CodigoDocumentoAGT, K.Anulado, K.ValorResidual, K.UsuarioMesmo, K.Codigocategoria"

        Dim Parte_1 As String = Parte_1A + Parte_1B + Parte_1C

        Dim Parte_3 As String
        Parte_3 = " WHERE K.CodigoKilapiRecebido = ?"

        Dim Tabelas As String
        Tabelas = "tb08KilapiRecebido as K"

        Dim strSQLProdutos As String = "SELECT " & Parte_1 & " FROM " & Tabelas & Parte_3
        If strSQLProdutos = Nothing Then strSQLProdutos = ""

        Comandos_SQL.CommandText = strSQLProdutos
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local
        ' OleDb binds "?" placeholders by position, not by name, so the order of AddWithValue
        ' calls must follow the placeholders in the SQL text.
        Comandos_SQL.Parameters.AddWithValue("?", If(IdkILAPI50, ""))

        'Vamos Preencher
        String_de_conexao = Comandos_SQL.ExecuteReader

        Dim ClienteRecebido As New KilapiRecebido222(String_de_conexao_local80)

        ' The Finally closes the connection even when Read finds no row or a column cast fails; in
        ' those cases the exception still leaves the method.
        Try
        String_de_conexao.Read()

        ' A single lookup has no list position, so the order number is fixed at 1.
        ClienteRecebido.NumeroOrdem = 1
        ' Indexes follow the SELECT order of Parte_1A, Parte_1B and Parte_1C: 0 AnoEconomico
        ' through 12 Codigocategoria, with 11 being UsuarioMesmo.
        ClienteRecebido.AnoFiscal = String_de_conexao(0)
        ClienteRecebido.CodigoKilapi = String_de_conexao(1)
        ClienteRecebido.Historico = String_de_conexao(2)
        ClienteRecebido.CodigoFornecedor = String_de_conexao(3)
        ClienteRecebido.ValorKilapi = String_de_conexao(4)
        ClienteRecebido.TaxaJuros = String_de_conexao(5)
        ClienteRecebido.PrazoEmDias = String_de_conexao(6)
        ClienteRecebido.DataRegisto = String_de_conexao(7)
        ClienteRecebido.IdDocumentoAGT = String_de_conexao(8)
        ClienteRecebido.Anulado = String_de_conexao(9)
        ClienteRecebido.ValorResidualEstatico = String_de_conexao(10)
        ClienteRecebido.NomeDeUsuario = String_de_conexao(11)

        ClienteRecebido.CodigoCategoria = String_de_conexao(12)


        ClienteRecebido.NomeFornecedor = "---"
        ' Whatever the row holds, the supplier name is left as "NC"; the "---" assignment above is
        ' overwritten at once.
        ClienteRecebido.NomeFornecedor = "NC"

        Finally
            SQL_Local.Close()
        End Try

        Return ClienteRecebido
    End Function

    Function LISTAR_TODOS_KILAPI_DADOS(Username50 As String) As List(Of KilapiRecebido222)

    End Function

    ''' <summary>
    ''' Sums the outstanding residual of every non-cancelled record for one supplier code. Example:
    ''' rows with residual 500 and 200 plus a cancelled row with 300 give 700.
    ''' </summary>
    Function QUANTO_DEVEMOS_NESTE_FORNECEDOR(Codigo_Cliente50 As String) As Double

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        Dim Parte_3 As String
        Parte_3 = " WHERE CodigoFornecedor = ? and Anulado = False"

        Dim strSQLProdutos As String = "SELECT SUM(ValorResidual) FROM tb08KilapiRecebido" & Parte_3
        If strSQLProdutos = Nothing Then strSQLProdutos = ""

        Comandos_SQL.CommandText = strSQLProdutos
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local
        Comandos_SQL.Parameters.AddWithValue("?", If(Codigo_Cliente50, ""))

        'Vamos Preencher
        String_de_conexao = Comandos_SQL.ExecuteReader

        String_de_conexao.Read()

        Dim Quanto_Deve As Double
        Try
            ' With no matching rows SUM yields NULL, GetDouble throws, and the Catch turns that
            ' into 0; any other read failure also returns 0.
            Quanto_Deve = String_de_conexao.GetDouble(0)
        Catch
            Quanto_Deve = 0.00
        End Try

        SQL_Local.Close()

        Return Quanto_Deve
    End Function

    ''' <summary>
    ''' Inserts one new record and returns True, but only when the value is above zero; a zero or
    ''' negative value returns False without opening a connection.
    ''' </summary>
    Function ADICIONAR122(CodigoCaixaIndividual50 As String, Historico50 As String, CodigoCategoria50 As String, CodigoCliente50 As String, Valor_do_Kilapi50 As Double, Taxa_Juros50 As Double, Prazo_em_Dias50 As Integer, Data_Registo50 As Date, Data_Pagamento50 As Date, IdDocAGT50 As String, Ano_Fiscal50 As Integer, Username50 As String, UsuarioMesmo50 As String) As Boolean

        Dim Retorno As Boolean = False
        If Valor_do_Kilapi50 > 0 Then


            ' The new number feeds both the Numeracao column and the code; for example 15 gives
            ' the code "Kp015".
            Dim Numeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb08KilapiRecebido", "Numeracao")
            Dim Codigo_do_kilapi As String = "Kp0" & Numeracao

            'CONECTAR
            Dim SQL_Local As New OleDb.OleDbConnection
            Dim Comandos_SQL As New OleDb.OleDbCommand
            Dim String_de_conexao As OleDb.OleDbDataReader

            SQL_Local.ConnectionString = String_de_conexao_local80
            SQL_Local.Open()

            Dim Parte_1K As String
            Dim Parte_1F As String

            Dim Parte_1G As String
            Dim Parte_1K11 As String

            Parte_1K = "Numeracao, AnoEconomico, CodigoKilapiRecebido, CodigoCategoria, Historico,"
            Parte_1F = "CodigoFornecedor, ValorKilapi, TaxaJuros, PrazoEmDias, DataRegistoDiario,"
            Parte_1G = "CodigoDocumentoAGT, Username, Anulado, ValorResidual, UsuarioMesmo, MotivoDaAnulacao, CodigoCaixaIndividual"

            ' The value list mixes literals built into the text with "?" placeholders; the seven
            ' placeholders, in order, are CodigoCategoria, Historico, CodigoFornecedor,
            ' CodigoDocumentoAGT, Username, UsuarioMesmo and CodigoCaixaIndividual, which is
            ' exactly the order of the AddWithValue calls below.
            Parte_1K11 = Numeracao & ", " & Ano_Fiscal50 & ", '" & Codigo_do_kilapi & "', ?, ?,"
            Dim Parte_1V2 As String
            Parte_1V2 = "?, '" & Valor_do_Kilapi50 & "',"
            Dim Parte_1K2 As String
            ' The registration date is turned into text here and parsed back by the database's
            ' cdate, so the result follows how both sides format and read dates.
            Parte_1K2 = "'" & Taxa_Juros50 & "', " & Prazo_em_Dias50 & ", cdate('" & Data_Registo50 & "'),"

            Dim Parte_1V4 As String
            ' The record starts not cancelled, with ValorResidual equal to the full value, and
            ' with the fixed reason "Sem motivo".
            Parte_1V4 = "?, ?, False, '" & Valor_do_Kilapi50 & "', ?, '" & "Sem motivo" & "', ?"

            Dim Campos_1 As String
            Dim Campos_2 As String
            Campos_1 = Parte_1K + Parte_1F + Parte_1G
            Campos_2 = Parte_1K11 + Parte_1V2 + Parte_1K2 + Parte_1V4

            Dim Novo_Movimento_SQL As String = "INSERT INTO tb08KilapiRecebido (" & Campos_1 & ") VALUES (" & Campos_2 & ")"

            Comandos_SQL.CommandText = Novo_Movimento_SQL
            Comandos_SQL.CommandType = CommandType.Text
            Comandos_SQL.Connection = SQL_Local
            Comandos_SQL.Parameters.AddWithValue("?", If(CodigoCategoria50, ""))
            Comandos_SQL.Parameters.AddWithValue("?", If(Historico50, ""))
            Comandos_SQL.Parameters.AddWithValue("?", If(CodigoCliente50, ""))
            Comandos_SQL.Parameters.AddWithValue("?", If(IdDocAGT50, ""))
            Comandos_SQL.Parameters.AddWithValue("?", If(Username50, ""))
            Comandos_SQL.Parameters.AddWithValue("?", If(UsuarioMesmo50, ""))
            Comandos_SQL.Parameters.AddWithValue("?", If(CodigoCaixaIndividual50, ""))

            'CRIA UM OBJECTO DE LEITURA
            String_de_conexao = Comandos_SQL.ExecuteReader

            SQL_Local.Close()

            Retorno = True
        Else
            Retorno = False
        End If

        Return Retorno
    End Function

    ''' <summary>
    ''' Lists every record whose registration date falls between the two dates, both ends included,
    ''' numbering them 1, 2, 3 in reader order.
    ''' </summary>
    Function LISTAR_TODAS_PRESTACOES(Data_Inicio50 As Date, Data_Fim50 As Date) As List(Of KilapiRecebido222)

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80

        ' Cutting the end date to midnight means that, for example, an end of 10:30 on a day still
        ' matches only values up to 00:00 of that day.
        Data_Fim50 = Data_Fim50.Date
        SQL_Local.Open()


        Dim Parte_1A As String
        Dim Parte_1B As String
        Dim Parte_1C As String
        Parte_1A = "AnoEconomico, CodigoKilapiRecebido, Historico,"
        Parte_1B = "CodigoFornecedor, ValorKilapi, TaxaJuros, PrazoEmDias, DataRegistoDiario,"
        Parte_1C = "CodigoDocumentoAGT, Username, Anulado, ValorResidual, NumeroDaPrestacao"

        Dim Parte_1 As String = Parte_1A + Parte_1B + Parte_1C

        Dim Parte_3 As String
        ' Both dates are inserted as text into CDATE calls rather than as parameters, so this
        ' command adds no parameters.
        Parte_3 = " WHERE CDATE(DataRegistoDiario) BETWEEN CDATE('" & Data_Inicio50 & "') AND CDATE('" & Data_Fim50 & "')"

        Dim strSQLProdutos As String = "SELECT " & Parte_1 & " FROM tb08KilapiRecebido" & Parte_3

        If strSQLProdutos = Nothing Then strSQLProdutos = ""
        Comandos_SQL.CommandText = strSQLProdutos


        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local

        'CRIA UM OBJECTO DE LEITURA
        String_de_conexao = Comandos_SQL.ExecuteReader

        Dim Lista As New List(Of KilapiRecebido222)
        Dim linha As KilapiRecebido222

        While String_de_conexao.Read
            linha = New KilapiRecebido222(String_de_conexao_local80)
            linha.NumeroOrdem = Lista.Count + 1
            linha.AnoFiscal = String_de_conexao(0)
            linha.CodigoKilapi = String_de_conexao(1)
            linha.Historico = String_de_conexao(2)
            linha.CodigoFornecedor = String_de_conexao(3)
            linha.ValorKilapi = String_de_conexao(4)
            linha.TaxaJuros = String_de_conexao(5)
            linha.PrazoEmDias = String_de_conexao(6)
            linha.DataRegisto = String_de_conexao(7)
            linha.IdDocumentoAGT = String_de_conexao(8)
            ' Column order differs from BUSCAR_UM_KILAPI_POR_CODIGO_KILAPI: here index 9 is
            ' Username and 10 is Anulado.
            linha.NomeDeUsuario = String_de_conexao(9)
            linha.Anulado = String_de_conexao(10)
            linha.ValorResidualEstatico = String_de_conexao(11)

            Lista.Add(linha)
        End While

        SQL_Local.Close()

        Return Lista
    End Function

    ''' <summary>
    ''' Returns each client name once, sorted, for clients that have at least one tb08KilapiDado row
    ''' with a residual above zero.
    ''' </summary>
    Function LISTAR_NOMES_DE_CLINTES() As List(Of String)

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        Dim Parte_1 As String

        Parte_1 = "C.Designacao"

        Dim Parte_3 As String
        Parte_3 = " WHERE C.CodigoFornecedor = K.CodigoFornecedor AND K.ValorResidual > 0"

        Dim Tabelas As String
        Tabelas = "tb08KilapiDado as K, tb01Clientes as C"

        Dim strSQLFornecedores As String = "SELECT DISTINCT " & Parte_1 & " FROM " & Tabelas & Parte_3 & " ORDER BY C.Designacao"

        Comandos_SQL.CommandText = strSQLFornecedores
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local

        'CRIA UM OBJECTO DE LEITURA
        String_de_conexao = Comandos_SQL.ExecuteReader

        Dim Lista As New List(Of String)
        Dim Linha As String


        While String_de_conexao.Read
            ' GetString throws if a Designacao is NULL.
            Linha = String_de_conexao.GetString(0)  'C.Designacao

            Lista.Add(Linha)
        End While

        'fechar a conexao
        SQL_Local.Close()

        Return Lista
    End Function

    ''' <summary>
    ''' Subtracts a payment from the residual of one record and reports True only when exactly one
    ''' row changed. Example: residual 1000 with 250 paid becomes 750.
    ''' </summary>
    Function DIMINUIR_VALOR_RESIDUAL1(Codigo_do_Kilapi50 As String, Valor_pago_agora50 As Double) As Boolean


        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader


        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        Dim Parte_1 As String

        ' The amount goes into the SQL text as a quoted literal, so only the record code is a
        ' parameter.
        Parte_1 = "ValorResidual = ValorResidual - '" & Valor_pago_agora50 & "'"

        Dim update_recebimento As String = "UPDATE tb08KilapiRecebido SET " & Parte_1 & " WHERE CodigoKilapiRecebido = ?"
        Comandos_SQL.CommandText = update_recebimento
        Comandos_SQL.CommandType = CommandType.Text

        Comandos_SQL.Connection = SQL_Local
        Comandos_SQL.Parameters.AddWithValue("?", If(Codigo_do_Kilapi50, ""))

        'CRIA UM OBJECTO DE LEITURA
        String_de_conexao = Comandos_SQL.ExecuteReader
        ' RecordsAffected carries the UPDATE's changed-row count; an unknown code gives 0 and so
        ' False.
        Dim Linhas As Integer = String_de_conexao.RecordsAffected
        SQL_Local.Close()

        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Compares the original value with the current residual of the first record carrying this
    ''' document id. Example: 1000 against 750 gives True, 1000 against 1000 gives False.
    ''' </summary>
    Function ESTE_KILAPI_JA_FOI_PAGO_PELO_MENOS_UMA_PARCELA_POR_IDDOC_ORIGEM_AGT(IdDocGerador_Exemplo_NC50 As String) As Boolean

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        Dim Parte_1 As String = "ValorKilapi, ValorResidual"
        Dim Parte_3 As String = " WHERE CodigoDocumentoAGT = ?"
        Dim Tabelas As String = "tb08KilapiRecebido"

        Dim strSQLProdutos As String = "SELECT " & Parte_1 & " FROM " & Tabelas & Parte_3
        If strSQLProdutos = Nothing Then strSQLProdutos = ""

        Comandos_SQL.CommandText = strSQLProdutos
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local
        Comandos_SQL.Parameters.AddWithValue("?", If(IdDocGerador_Exemplo_NC50, ""))

        'Vamos Preencher
        String_de_conexao = Comandos_SQL.ExecuteReader()

        ' If no record matches, Read finds nothing and the column access below throws before the
        ' connection is closed.
        String_de_conexao.Read()
        Dim Valor_do_Kilapi As Double = String_de_conexao(0)
        Dim Valor_residua_do_Kilapi As Double = String_de_conexao(1)
        Dim Diminuiu As Boolean
        If Valor_do_Kilapi > Valor_residua_do_Kilapi Then
            Diminuiu = True
        Else
            Diminuiu = False
        End If

        ESTE_KILAPI_JA_FOI_PAGO_PELO_MENOS_UMA_PARCELA_POR_IDDOC_ORIGEM_AGT = Diminuiu

        SQL_Local.Close()

        Return ESTE_KILAPI_JA_FOI_PAGO_PELO_MENOS_UMA_PARCELA_POR_IDDOC_ORIGEM_AGT
    End Function

    ''' <summary>
    ''' Counts records tied to the document id and returns True for one or more, so callers can test
    ''' existence before calling the methods that read a row.
    ''' </summary>
    Function EXISTE_UM_KILAPI_ORIINADO_POR_ESTE_DOCUMENTO_AGT(IdDocGerador_Exemplo_NC50 As String) As Boolean

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        Dim Parte_3 As String = " WHERE CodigoDocumentoAGT = ?"
        Dim Tabelas As String = "tb08KilapiRecebido"
        Dim strSQLProdutos As String = "SELECT COUNT(CodigoDocumentoAGT) FROM " & Tabelas & Parte_3
        If strSQLProdutos = Nothing Then strSQLProdutos = ""

        Comandos_SQL.CommandText = strSQLProdutos
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local
        Comandos_SQL.Parameters.AddWithValue("?", If(IdDocGerador_Exemplo_NC50, ""))

        'Vamos Preencher
        String_de_conexao = Comandos_SQL.ExecuteReader

        String_de_conexao.Read()
        Dim Quantos As Integer = String_de_conexao(0)

        EXISTE_UM_KILAPI_ORIINADO_POR_ESTE_DOCUMENTO_AGT = Quantos > 0

        SQL_Local.Close()

        Return EXISTE_UM_KILAPI_ORIINADO_POR_ESTE_DOCUMENTO_AGT
    End Function

    ''' <summary>
    ''' Marks every record with this document id as cancelled and stores the reason; a Nothing
    ''' reason is stored as an empty string.
    ''' </summary>
    Function ANULAR_POR_CODIGO_AGT(IdDocGerador_Exemplo_NC50 As String, Motivo50 As String) As Boolean


        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader


        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()

        Dim Parte_3 As String = " WHERE CodigoDocumentoAGT = ?"
        Dim Parte_1 As String = "Anulado = True, MotivoDaAnulacao = ?"
        Dim strSQLProdutos As String = "UPDATE tb08KilapiRecebido SET " & Parte_1 & Parte_3
        If strSQLProdutos = Nothing Then strSQLProdutos = ""

        Comandos_SQL.CommandText = strSQLProdutos
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local
        ' Positional binding: the reason fills the "?" in SET and the document id the "?" in
        ' WHERE, matching the order in the SQL text.
        Comandos_SQL.Parameters.AddWithValue("?", If(Motivo50, ""))
        Comandos_SQL.Parameters.AddWithValue("?", If(IdDocGerador_Exemplo_NC50, ""))
        'CRIA UM OBJECTO DE LEITURA
        String_de_conexao = Comandos_SQL.ExecuteReader
        Dim Linhas As Integer = String_de_conexao.RecordsAffected
        SQL_Local.Close()

        ' Returns True only for exactly one changed row; if several rows share the id, all are
        ' cancelled yet the result is False.
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Returns the record code of the first record linked to the given sale code through
    ''' CodigoVendaOuPS.
    ''' </summary>
    Function BUSCAR_CODIGO_DO_ILAPI_DESTA_VENDA(IdVendaOuPS50 As String) As String

        'CONECTAR
        Dim SQL_Local As New OleDb.OleDbConnection
        Dim Comandos_SQL As New OleDb.OleDbCommand
        Dim String_de_conexao As OleDb.OleDbDataReader

        SQL_Local.ConnectionString = String_de_conexao_local80
        SQL_Local.Open()


        Dim Mycommand_Produto As String = "SELECT CodigoKilapiRecebido FROM tb08KilapiRecebido WHERE CodigoVendaOuPS = ?"
        Comandos_SQL.CommandText = Mycommand_Produto
        Comandos_SQL.CommandType = CommandType.Text
        Comandos_SQL.Connection = SQL_Local
        Comandos_SQL.Parameters.AddWithValue("?", If(IdVendaOuPS50, ""))

        'Vamos Preencher
        String_de_conexao = Comandos_SQL.ExecuteReader

        String_de_conexao.Read()

        ' With no matching row, or a NULL code, GetString throws and the connection is left open.
        Dim CodigoILAPID As String = String_de_conexao.GetString(0)

        SQL_Local.Close()
        Return CodigoILAPID
    End Function

End Class
