' Opens the business day for a date, carries the previous day's cash-box balances into its first
' turn, and offers queries over the day records in tb05Diario.
' ADICIONAR_DIARIO_INCLUIR_CAIXA_GERAL1 calls ADICIONAR_PRINCIPAL1, which checks for an existing
' day, inserts the tb05Diario and tb05DiarioAdjunto rows, then asks Caixa for yesterday's box and
' creates turn 1 through Caixa.ADICIONAR. Every database method opens and closes its own OleDb
' connection from BUSCAR_STRING_DE_CONEXAO, so the steps share no connection or transaction.
' ModuloCAIXA opens the turn-closing form only when the shared EstadoDaCaixaEN flag allows it.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports FacturacaoElectronica
Imports Torvalor.EntidadesParaImportar
Imports Eldatix
Imports Torvalor.Utilidades
''' <summary>
''' Holds one listed day entry; only LISTAR_OPERACOES_DO_DIARIO fills these properties, while the
''' shared methods work on the database directly.
''' </summary>
Public Class Diario
    Public Property Numero As String
    Public Property Hintorico As String
    Public Property Data As Date
    Public Property Username As String
    ''' <summary>
    ''' Returns the result of ADICIONAR_PRINCIPAL1 and, when Mostrar_sms80 is True, shows an error
    ''' box on False; exceptions thrown while opening the day are not caught here and reach the
    ''' caller without a message.
    ''' </summary>
    Public Shared Function ADICIONAR_DIARIO_INCLUIR_CAIXA_GERAL1(Username50 As String,
                                                                 Data50 As Date,
                                                                 Mostrar_sms80 As Boolean) As Boolean
        Dim SUCCESSO As Boolean = ADICIONAR_PRINCIPAL1(Username50, Data50)
        If SUCCESSO Then
            Return True
        Else
            Dim M1 As String = "Falha ao tentar abrir o diário!" + vbNewLine +
                                "Tente novamente."
            If Mostrar_sms80 Then
                MessageBox.Show(M1, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        End If

    End Function
    ''' <summary>
    ''' Steps run in order: the tb05Diario row, then the tb05DiarioAdjunto row, then turn 1 of the
    ''' cash box. Each step uses its own connection. If a later step throws, the tb05Diario row is
    ''' deleted again before the exception goes on, so that a new try can open the day.
    ''' </summary>
    Private Shared Function ADICIONAR_PRINCIPAL1(Username50 As String,
                                                Data50 As Date) As Boolean
        Dim Ano As Integer = Data50.Year
        ' Only a count of exactly one matching row counts as existing, so with zero rows, or with
        ' two or more, another row is inserted.
        Dim Existe As Boolean = EXISTE_UM_E_UM_SO_DIARIO_PARA_HOHE1(Data50)

        If Existe = False Then


            Dim con As New OleDb.OleDbConnection
            Dim cmd As New OleDb.OleDbCommand
            con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            con.Open()
            Dim dr As OleDb.OleDbDataReader


            Dim CAMPOS = "DataRegistoDiario, Username, UsernameTurnoUmAbertura, UsernameTurnoUmFecho, AnoFiscal, UsuarioMesmo"
            ' The date goes in as quoted text from VB's current-culture Date-to-String conversion
            ' and the year as a bare number; the four ? placeholders are bound by position, all to
            ' Username50.
            Dim Valores As String = "'" + Data50 + "', ?, ?, ?, " & Ano & ", ?"

            Dim query As String = "INSERT INTO tb05Diario (" + CAMPOS + ") VALUES (" + Valores + ")"
            cmd.CommandText = query
            cmd.CommandType = CommandType.Text
            cmd.Connection = con
            cmd.Parameters.AddWithValue("?", Username50)
            cmd.Parameters.AddWithValue("?", Username50)
            cmd.Parameters.AddWithValue("?", Username50)
            cmd.Parameters.AddWithValue("?", Username50)
            ' The connection is closed whether the insert succeeds or throws; a throw here leaves
            ' the method before the Try below, so its delete does not run.
            Try
                dr = cmd.ExecuteReader()
            Finally
                con.Close()
            End Try

            Try
                Dim Sucesso_diarioAdjunto = ADICIONAR_ADJUNTO(Data50)

                '_________________________________________________________________
                '-----Adicionando o Saldo do dia anterior na nova caixa__________
                Dim SaldoFinalNaCaixaEX As Double = 0
                Dim SaldoFinalNoBancoEX As Double = 0
                Dim SaldoFinalTotalEX As Double = 0
                ' Vazio marks that there was no cash box on the previous day, and the balances
                ' then stay 0. Example: a previous box that closed with 150 in cash and 300 in the
                ' bank passes 150 and 300 to Caixa.ADICIONAR for turn 1.
                Dim CodigoDaCaixaAnterio = Caixa.BUSCAR_CODIGO_DA_CAIXA_DE_ONTEM(Data50)

                If CodigoDaCaixaAnterio <> "Vazio" Then
                    Dim CaixaAnterior As New Caixa
                    CaixaAnterior = Caixa.BUSCAR_CAIXA_POR_CODIGO(CodigoDaCaixaAnterio)
                    SaldoFinalNaCaixaEX = CaixaAnterior.Saldo_Final_na_Caixa
                    SaldoFinalNoBancoEX = CaixaAnterior.Saldo_Final_no_Banco
                    SaldoFinalTotalEX = CaixaAnterior.Saldo_Final_Total
                End If


                Dim Hora As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now().Hour, 2)
                Dim minuto As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now().Minute, 2)
                Dim segundo As String = Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Now().Second, 2)
                ' The parts are joined by a colon followed by a space; the same string is passed
                ' below for both time arguments, and Username50 for both user arguments.
                Dim HoraAbertura As String = Hora + ": " + minuto + ": " + segundo
                Dim turnoNumero As String = "1"
                Dim SUCESSO_caixa = Caixa.ADICIONAR(Data50, turnoNumero, HoraAbertura, HoraAbertura,
                                                    SaldoFinalNaCaixaEX, SaldoFinalNoBancoEX, Username50, Username50)


                ' CStr turns the Boolean into "True" or "False", and the And below converts that
                ' text back to Boolean. ADICIONAR_ADJUNTO returns True or throws, so the result
                ' depends on Caixa.ADICIONAR returning a non-empty value. If that value is empty,
                ' the method returns False and the rows already inserted stay, because no
                ' exception reaches the Catch.
                Dim Txt = CStr(SUCESSO_caixa.Length > 0)

                If Sucesso_diarioAdjunto And Txt Then
                    Return True
                Else
                    Return False
                End If
            Catch
                ' Deletes by the date passed as a parameter rather than as text. Only tb05Diario
                ' is cleaned, so a tb05DiarioAdjunto row inserted before the failure remains.
                ' Throw rethrows the original exception.
                BaseDaCaixa.EXECUTAR("DELETE FROM tb05Diario WHERE DataRegistoDiario = ?", Data50)
                Throw
            End Try

        Else
            ' A day that already has its single row yields False, which makes the caller report a
            ' failure to open.
            Return False
        End If
    End Function
    ''' <summary>
    ''' Inserts only the date, as current-culture text; it returns True whenever the insert does not
    ''' throw, so a failure reaches callers as an exception, never as False.
    ''' </summary>
    Public Shared Function ADICIONAR_ADJUNTO(DataRegisto50 As Date) As Boolean
        Dim Ano As Integer = DataRegisto50.Year

        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        con.Open()
        Dim dr As OleDb.OleDbDataReader


        Dim CAMPOS = "DataRegistoDiario"
        Dim Valores As String = "'" + DataRegisto50 + "'"

        Dim query As String = "INSERT INTO tb05DiarioAdjunto (" + CAMPOS + ") VALUES (" + Valores + ")"
        cmd.CommandText = query
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        Try
            dr = cmd.ExecuteReader()
        Finally
            con.Close()
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Counts tb05Diario rows whose date equals the given one and returns True only when the count
    ''' is exactly 1.
    ''' </summary>
    Public Shared Function EXISTE_UM_E_UM_SO_DIARIO_PARA_HOHE1(Data_do_Diario_Alvo50 As Date) As Boolean
        Dim Resultado As Boolean
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        con.Open()
        Dim dr As OleDb.OleDbDataReader
        '---------------------------------------------------------------------------
        Dim Condicao As String = "CDATE(DataRegistoDiario) = '" + Data_do_Diario_Alvo50 + "'"
        Dim query As String = "SELECT COUNT(*) FROM tb05Diario " + "WHERE " + Condicao + ""
        cmd.CommandText = query
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader()
        dr.Read()
        Dim numero As Integer = dr.GetInt32(0)
        If numero = 1 Then
            Resultado = True
        Else
            Resultado = False
        End If
        con.Close()
        Return Resultado
    End Function
    Private Shared Function EXISTE_UM_DIARIO_ANTERIOR_A_HOJE(Data_do_Diario_Alvo50 As Date) As Boolean
        Dim Resultado As Boolean
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        con.Open()
        Dim dr As OleDb.OleDbDataReader
        '---------------------------------------------------------------------------
        Dim Condicao As String = "CDATE(DataRegistoDiario) < CDATE('" + Data_do_Diario_Alvo50 + "')"
        Dim query As String = "SELECT COUNT(*) FROM tb05Diario " + "WHERE " + Condicao + ""
        cmd.CommandText = query
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader()
        dr.Read()
        Dim numero As Integer = dr.GetInt32(0)
        ' Even one earlier row gives True; this guards the read in
        ' BUSCAR_DATA_IMEDIATAMENTE_ANTERIOR_A_ESTE_DIARIO_DE_HOJE, which needs at least one row.
        If numero >= 1 Then
            Resultado = True
        Else
            Resultado = False
        End If
        con.Close()
        Return Resultado
    End Function
    ''' <summary>
    ''' Returns the latest day before the given date, or the given date itself when there is none.
    ''' Example: days on the 3rd and 5th and a call for the 7th give the 5th; with no earlier day,
    ''' the 7th comes back.
    ''' </summary>
    Public Shared Function BUSCAR_DATA_IMEDIATAMENTE_ANTERIOR_A_ESTE_DIARIO_DE_HOJE(Data_de_Hoje50 As Date) As Date
        Dim Existe_diario_anterior_a_este = EXISTE_UM_DIARIO_ANTERIOR_A_HOJE(Data_de_Hoje50)
        If Existe_diario_anterior_a_este = True Then

            Dim con As New OleDb.OleDbConnection
            Dim cmd As New OleDb.OleDbCommand
            con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
            con.Open()
            Dim dr As OleDb.OleDbDataReader

            Dim Condicao As String = "DataRegistoDiario < CDATE('" + Data_de_Hoje50 + "')"
            cmd.CommandText = "SELECT DataRegistoDiario FROM tb05Diario where " + Condicao + " order by DataRegistoDiario DESC"
            cmd.CommandType = CommandType.Text
            cmd.Connection = con
            dr = cmd.ExecuteReader()
            ' Rows are sorted newest first, so the first row read is the nearest earlier day, and
            ' only that row is read.
            dr.Read()
            Dim Data As Date = dr.GetDateTime(0)
            con.Close()
            Return Data
        Else
            Return Data_de_Hoje50
        End If
    End Function
    Public Shared Function LISTAR_DATAS_EM_QUE_HOUVE_DIARIO(Desde50 As Date, Ate50 As Date) As List(Of Date)

        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        con.Open()

        Dim dr As OleDb.OleDbDataReader
        ' Both bounds are inclusive, and DISTINCT drops repeated dates, so a day stored twice
        ' appears once.
        Dim Condicao As String = "DataRegistoDiario >= CDATE('" + Desde50 + "') and DataRegistoDiario <= CDATE('" + Ate50 + "')"
        Dim query As String = "SELECT distinct DataRegistoDiario FROM tb05Diario " + "WHERE " + Condicao + ""

        cmd.CommandText = query
        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader()

        Dim Lista As New List(Of Date)
        While dr.Read
            Lista.Add(dr.GetDateTime(0))
        End While
        con.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Reads every tb05Diario row with no filter or ordering; Numero is a 1-based counter in the
    ''' order the rows arrive, not a stored key.
    ''' </summary>
    Public Shared Function LISTAR_OPERACOES_DO_DIARIO() As List(Of Diario)

        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        con.ConnectionString = BUSCAR_STRING_DE_CONEXAO()
        con.Open()

        Dim dr As OleDb.OleDbDataReader
        Dim Condicao As String = ""
        Dim campo As String = "Designacao, DataRegistoDiario, UsuarioMesmo"
        cmd.CommandText = "SELECT " + campo + " FROM tb05Diario"

        cmd.CommandType = CommandType.Text
        cmd.Connection = con
        dr = cmd.ExecuteReader()

        Dim Lista As New List(Of Diario)
        Dim contador As Integer = 0
        While dr.Read
            contador += 1
            Dim Diario As New Diario
            Diario.Numero = CStr(contador)
            ' Designacao is stored in Hintorico; GetString and GetDateTime throw when a column
            ' holds NULL.
            Diario.Hintorico = dr.GetString(0)
            Diario.Data = dr.GetDateTime(1)
            Diario.Username = dr.GetString(2)
            Lista.Add(Diario)
        End While
        con.Close()

        Return Lista
    End Function

End Class

Module ModuloCAIXA
    ''' <summary>
    ''' The closing form opens modally only while EstadoDaCaixaEN is True; when it is False, the
    ''' message reports the turn as already closed.
    ''' </summary>
    Public Sub IR_FECHAR_A_CAIXA_DE_HOJE()
        If EstadoDaCaixaEN = True Then
            Dim F As New FrmFechoDeTURNO
            F.ShowDialog()
        Else
            Dim M0 As String = "Notamos que este turno já foi encerrado!"
            Dim M2 As String = M0
            MessageBox.Show(M2, "Caro programador!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    Public Sub IR_FECHAR_A_CAIXA_DE_ONTEM(USERNAME50 As String)

    End Sub

End Module
