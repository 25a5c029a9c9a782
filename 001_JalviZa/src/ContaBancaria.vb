' Stores, edits, removes and reads bank accounts in the table tb12ContasBancarias over OleDb,
' using the connection string passed to the constructor. Each method opens and closes its own
' connection. Inserts and updates report their outcome in a message box, while the delete reports
' it by returning a Boolean. The single-account lookup joins tb12Bancos to add the bank's name and
' abbreviation. The listing first collects the codes of accounts not flagged Excluido, then loads
' each one through that lookup.
Imports System.Data.OleDb
Public Class ContaBancaria
    Property Numeracao As Integer
    Property Nome_do_banco As String
    Property Codigo_do_banco As String
    Property Nome_do_banco_Abreviado As String
    Property Numero_de_Conta As String
    Property Codigo_Conta_Bancaria As String
    Property IBAN As String
    ''' <summary>
    ''' Set only by the lookup, from the ApareceNaFactura column.
    ''' </summary>
    Property Aparecer_na_FacturaEN As Boolean
    ''' <summary>
    ''' Text form of Aparecer_na_FacturaEN, which the lookup fills with "Sim" or "Não". It stays
    ''' Nothing on objects built any other way.
    ''' </summary>
    Property Aparecer_na_FacturaPTBR As String
    ''' <summary>
    ''' Every ContaBancaria that the lookup builds gets this same connection string, so returned
    ''' objects can run further queries on the same database.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub
    Sub ADICIONAR(Codigo_Banco50 As String, Numero_de_Conta50 As String, Ibam50 As String, AparecerNaFActura50 As Boolean)
        Dim Numeração_da_Conta_Bancaria As Integer
        ' The number obtained here is used twice. It is stored as Numeracao and, turned into text,
        ' as CodigoContaBancaria. For example, 7 gives Numeracao 7 and code "7".
        Numeração_da_Conta_Bancaria = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb12ContasBancarias", "Numeracao")
        Dim Codigo_Conta_Bancaria40 As String
        ' Implicit Integer-to-String conversion that produces the account code.
        Codigo_Conta_Bancaria40 = Numeração_da_Conta_Bancaria
        Dim Ligacao_bd As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao_bd.ConnectionString = String_de_conexao_local80
        Ligacao_bd.Open()
        Try
        Dim RegistosBD_RegistosDoUserTB As OleDb.OleDbDataReader
        Dim CamposQueVoPreencher, ValoresCorrespondentes, operacao_SQL, CamposEValores As String
        CamposQueVoPreencher = "Numeracao, CodigoDoBanco, CodigoContaBancaria, NumeroDeConta, Iban, ApareceNaFactura"
        ' The number is written into the SQL text itself. The other five values go through
        ' positional "?" parameters.
        ValoresCorrespondentes = Numeração_da_Conta_Bancaria & ", ?, ?, ?,"
        CamposEValores = ValoresCorrespondentes & " ?, ?"
        operacao_SQL = "INSERT INTO tb12ContasBancarias (" & CamposQueVoPreencher & ") VALUES (" & CamposEValores & ")"
        Comando.CommandText = operacao_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao_bd
        ' OleDb matches parameters by position, not by name, so these five calls must follow the
        ' column order above: bank code, account code, account number, IBAN, flag. A Nothing
        ' string is sent as an empty string.
        Comando.Parameters.AddWithValue("?", If(Codigo_Banco50, ""))
        Comando.Parameters.AddWithValue("?", If(Codigo_Conta_Bancaria40, ""))
        Comando.Parameters.AddWithValue("?", If(Numero_de_Conta50, ""))
        Comando.Parameters.AddWithValue("?", If(Ibam50, ""))
        Comando.Parameters.AddWithValue("?", AparecerNaFActura50)
        ' If the insert throws, the success message is skipped and the Finally block still closes
        ' the connection.
        RegistosBD_RegistosDoUserTB = Comando.ExecuteReader
        MessageBox.Show("CONTA BANCÁRIA REGISTADA COM SUCESSO!", "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Finally
        Ligacao_bd.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Finds the row by its account code and rewrites the bank code, number, IBAN and flag. The
    ''' code and Numeracao are left unchanged.
    ''' </summary>
    Sub ACTUALIZAR(Codigo_Conta_Bancaria50 As String, Codigo_Banco50 As String, Num_Conta50 As String, IBan50 As String, Aparecer_na_Factura50 As Boolean)
        Dim Ligacao_bd As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao_bd.ConnectionString = String_de_conexao_local80
        Ligacao_bd.Open()
        Dim RegistosBD_RegistosDoUserTB As OleDb.OleDbDataReader
        Dim  operacao_SQL As String
        
        operacao_SQL = "UPDATE tb12ContasBancarias SET CodigoDoBanco = ?, NumeroDeConta = ?, Iban = ?, ApareceNaFactura = ? WHERE CodigoContaBancaria = ?"


        Comando.CommandText = operacao_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao_bd
        ' The order is the four SET values first and the WHERE key last, matching the "?" order in
        ' the statement.
        Comando.Parameters.AddWithValue("?", If(Codigo_Banco50, ""))
        Comando.Parameters.AddWithValue("?", If(Num_Conta50, ""))
        Comando.Parameters.AddWithValue("?", If(IBan50, ""))
        Comando.Parameters.AddWithValue("?", Aparecer_na_Factura50)
        Comando.Parameters.AddWithValue("?", If(Codigo_Conta_Bancaria50, ""))


        RegistosBD_RegistosDoUserTB = Comando.ExecuteReader

        Dim IntVar As Integer
        ' Only exactly one affected row counts as success. Zero rows (no match) or more than one
        ' (a repeated code) both show the failure message.
        IntVar = RegistosBD_RegistosDoUserTB.RecordsAffected
        If IntVar = 1 Then
            MessageBox.Show("OS DADOS FORAM ACTUALIZADOS COM SUCESSO!",
                     "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("NÃO FOI POSSÍVEL ACTUALIZAR OS DADOS!" & vbCrLf &
                         "VERIFIQUE OS DADOS E TENTE NOVAMENTE",
                         "Confirmação", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Ligacao_bd.Close()
    End Sub
    ''' <summary>
    ''' Removes the row with this code and returns True only when exactly one row was deleted. It
    ''' shows no message, so the caller must report the result.
    ''' </summary>
    Function EXCLUIR1(Codigo_Conta_Bancaria50 As String) As Boolean
        Dim Ligacao_bd As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao_bd.ConnectionString = String_de_conexao_local80
        Ligacao_bd.Open()
        Dim RegistosBD_RegistosDoUserTB As OleDb.OleDbDataReader
        Dim  operacao_SQL As String
        
        operacao_SQL = "DELETE FROM tb12ContasBancarias WHERE CodigoContaBancaria = ?"

        Comando.CommandText = operacao_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao_bd
        Comando.Parameters.AddWithValue("?", If(Codigo_Conta_Bancaria50, ""))


        RegistosBD_RegistosDoUserTB = Comando.ExecuteReader

        Dim IntVar As Integer
        IntVar = RegistosBD_RegistosDoUserTB.RecordsAffected
        ' RecordsAffected is read before the connection is closed.
        Ligacao_bd.Close()
        If IntVar = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns a fully filled account together with its bank name and abbreviation. When several
    ''' rows match, only the first row read is used.
    ''' </summary>
    Function BUSCAR_UMA_CONTA_BANCARIA_POR_CODIGO_CONTA(CodigoContaBancaria50 As String) As JalviZa.ContaBancaria
        Dim Ligacao_bd As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao_bd.ConnectionString = String_de_conexao_local80
        Ligacao_bd.Open()
        Try
        Dim RegistosBD_RegistosDoUserTB As OleDb.OleDbDataReader
        Dim ComparaScaoEntreTabelas, Camposdesejados50, Camposdesejados60, Camposdesejados, operacao_SQL, WHERE_SQL As String
        ' Listing both tables in FROM and comparing bank codes in WHERE gives an inner join. An
        ' account's bank must therefore exist for any row to come back.
        ComparaScaoEntreTabelas = "CB.CodigoDoBanco = B.CodigoDoBanco and CB.CodigoContaBancaria = ?"
        Camposdesejados50 = "CB.CodigoDoBanco, CB.CodigoContaBancaria, CB.NumeroDeConta, CB.Iban, CB.ApareceNaFactura, "
        Camposdesejados60 = "B.Designacao, B.Abreviatura"
        Camposdesejados = Camposdesejados50 & Camposdesejados60
        WHERE_SQL = ComparaScaoEntreTabelas
        operacao_SQL = "SELECT " & Camposdesejados & " FROM tb12ContasBancarias as CB,tb12Bancos as B WHERE " & WHERE_SQL & ""

        Comando.CommandText = operacao_SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao_bd
        Comando.Parameters.AddWithValue("?", If(CodigoContaBancaria50, ""))
        RegistosBD_RegistosDoUserTB = Comando.ExecuteReader
        ' If no account has this code, or its bank code has no row in tb12Bancos, Nothing is
        ' returned.
        If Not RegistosBD_RegistosDoUserTB.Read() Then Return Nothing
        Dim UMA_CONTA_BANCARIA_A_DEVOLVER As New JalviZa.ContaBancaria(String_de_conexao_local80)
        ' The GetX indexes 0 to 6 follow the SELECT list order: five account columns, then
        ' Designacao and Abreviatura. Changing that list means changing these indexes too.
        UMA_CONTA_BANCARIA_A_DEVOLVER.Codigo_do_banco = RegistosBD_RegistosDoUserTB.GetString(0)
        UMA_CONTA_BANCARIA_A_DEVOLVER.Codigo_Conta_Bancaria = RegistosBD_RegistosDoUserTB.GetString(1)
        UMA_CONTA_BANCARIA_A_DEVOLVER.Numero_de_Conta = RegistosBD_RegistosDoUserTB.GetString(2)
        UMA_CONTA_BANCARIA_A_DEVOLVER.IBAN = RegistosBD_RegistosDoUserTB.GetString(3)
        UMA_CONTA_BANCARIA_A_DEVOLVER.Aparecer_na_FacturaEN = RegistosBD_RegistosDoUserTB.GetBoolean(4)
        UMA_CONTA_BANCARIA_A_DEVOLVER.Nome_do_banco = RegistosBD_RegistosDoUserTB.GetString(5)
        UMA_CONTA_BANCARIA_A_DEVOLVER.Nome_do_banco_Abreviado = RegistosBD_RegistosDoUserTB.GetString(6)
        If UMA_CONTA_BANCARIA_A_DEVOLVER.Aparecer_na_FacturaEN Then
            UMA_CONTA_BANCARIA_A_DEVOLVER.Aparecer_na_FacturaPTBR = "Sim"
        Else
            UMA_CONTA_BANCARIA_A_DEVOLVER.Aparecer_na_FacturaPTBR = "Não"
        End If

        ' The Finally block still runs after this Return, so the connection is closed before the
        ' caller gets the object.
        Return UMA_CONTA_BANCARIA_A_DEVOLVER
        Finally
        Ligacao_bd.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds the list of every account whose Excluido flag is False, ordered by Numeracao.
    ''' </summary>
    Function LISTAR_TODAS_CONTAS_DESTA_EMPRESA() As List(Of JalviZa.ContaBancaria)
        Dim Ligacao_bd As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao_bd.ConnectionString = String_de_conexao_local80
        Ligacao_bd.Open()
        Try
        Dim RegistosBD_RegistosDoUserTB As OleDb.OleDbDataReader

        ' Rows are filtered by Excluido = False, but EXCLUIR1 deletes rows outright instead of
        ' setting this flag.
        Comando.CommandText = "SELECT CodigoContaBancaria FROM tb12ContasBancarias where Excluido = False ORDER BY Numeracao"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao_bd
        RegistosBD_RegistosDoUserTB = Comando.ExecuteReader
        Dim LISTA_DE_CONTAS As List(Of ContaBancaria) = New List(Of ContaBancaria)
        Dim conta_temporaria As JalviZa.ContaBancaria
        Dim INDICE As Integer = 1
        Dim CodigoContaBancaria20 As String
        While RegistosBD_RegistosDoUserTB.Read
            conta_temporaria = New ContaBancaria(String_de_conexao_local80)
            CodigoContaBancaria20 = RegistosBD_RegistosDoUserTB.GetString(0)
            ' Each code is loaded by a separate lookup with its own connection while this reader
            ' stays open. That makes n + 1 queries for n accounts. An account whose bank has no
            ' row in tb12Bancos is left out.
            conta_temporaria = BUSCAR_UMA_CONTA_BANCARIA_POR_CODIGO_CONTA(CodigoContaBancaria20)
            ' A Nothing result from the lookup is skipped, so the list can be shorter than the
            ' number of codes read.
            If conta_temporaria IsNot Nothing Then LISTA_DE_CONTAS.Add(conta_temporaria)
        End While
        Return LISTA_DE_CONTAS
        Finally
        Ligacao_bd.Close()
        End Try
    End Function

End Class
