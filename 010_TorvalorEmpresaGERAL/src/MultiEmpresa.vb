' Keeps the tbEmpresas table of companies through OleDb, with each shared function opening its own
' connection from the connection string passed in, running one statement and closing it.
' GRAVAR_REGISTO either inserts a company or renames an existing one, and BUSCAR_UMA_EMPRESA turns
' one row into a MultiEmpresa. LISTAR reads codes sorted by name and loads each through
' BUSCAR_UMA_EMPRESA. PADRONIZAR_UMA_EMPRESA sets the default flag on one row and then relies on
' DESPADRONIZAR_TODAS_EMPRESAS to clear it everywhere else.
Imports Torvalor.JalviZa

Public Class MultiEmpresa
    Property CodigoEmpresa As String
    Property NomeEmpresa As String
    Property NIF As String

    Property CaminhoWindows As String
    Property DataRegisto As Date
    Property DataHoraRegisto As Date
    Property EhPadrao As Boolean
    Property EstaActivada As Boolean

    ''' <summary>
    ''' Inserts when IdEmpresa50 is "NOVO" and returns the new code; otherwise it updates the row
    ''' whose CodigoEmpresa equals IdEmpresa50.
    ''' </summary>
    Shared Function GRAVAR_REGISTO(St50 As String, IdEmpresa50 As String, NomeEmpresa50 As String, Nif50 As String) As String
        ' UCase makes the test case-insensitive, so "novo" or "Novo" also take the insert path.
        If UCase(IdEmpresa50) = "NOVO" Then
            ' On insert the CaminhoWindows column is filled with the same NIF text, so both
            ' columns hold that value.
            Dim CaminhoWindows As String = Nif50
            Dim EhPadrao As Boolean = False
            Dim EstaActivada As Boolean = True
            Dim DataRegisto As Date = Now.Date
            Dim DataHoraRegisto As Date = Now
            Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tbEmpresas", "Numeracao")
            Dim NumNIF As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 2)

            ' The code is "AAM" followed by whatever the helper returns for Numeracao with length
            ' 2; if the helper gave "07", the code would be "AAM07".
            Dim CodigoEmpresa As String = "AAM" & NumNIF
            Dim Cn As New OleDb.OleDbConnection
            Dim Cmd As New OleDb.OleDbCommand
            Cn.ConnectionString = St50
            Cn.Open()
            Dim Dr As OleDb.OleDbDataReader
            Dim Tab As String
            Dim Val As String
            Dim ColunasTab As String = "Numeracao, CodigoEmpresa, NomeEmpresa, NIF,"
            ColunasTab &= "CaminhoWindows, DataRegisto, DataHoraRegisto, EhPadrao,"
            ColunasTab &= "EstaActivada"

            ' Numeracao and the code are written into the SQL as literals, while the three text
            ' fields go through ? placeholders.
            Dim ValoresTab As String = Numeracao & ", '" & CodigoEmpresa & "', ?, ?,"
            ' The dates and EhPadrao are concatenated as their current-culture string forms, so
            ' EhPadrao becomes the word False inside the statement.
            ValoresTab &= "?, '" & DataRegisto & "', '" & DataHoraRegisto & "', " & EhPadrao & ","
            ValoresTab &= "" & EstaActivada & ""

            Tab = ColunasTab
            Val = ValoresTab
            Dim InstrucSQL As String = "INSERT INTO tbEmpresas (" & Tab & ") " & "VALUES (" & Val & ")"
            Cmd.CommandText = InstrucSQL
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cn
            ' OleDb binds ? by position, not by name, so these three AddWithValue calls must stay
            ' in column order: NomeEmpresa, NIF, then CaminhoWindows. A Nothing argument is stored
            ' as an empty string.
            Cmd.Parameters.AddWithValue("@NomeEmpresa", If(NomeEmpresa50, ""))
            Cmd.Parameters.AddWithValue("@NIF", If(Nif50, ""))
            Cmd.Parameters.AddWithValue("@CaminhoWindows", If(CaminhoWindows, ""))
            Dr = Cmd.ExecuteReader
            Cn.Close()
            Return CodigoEmpresa
        Else
            Dim Cn As New OleDb.OleDbConnection
            Dim Cmd As New OleDb.OleDbCommand
            Cn.ConnectionString = St50
            Cn.Open()
            Dim Dr As OleDb.OleDbDataReader
            Dim ValoresTab As String
            Dim Tab As String
            ' Only the name and NIF change on update; CaminhoWindows, the dates and both flags
            ' keep their stored values.
            Dim ColunasTab As String = "NomeEmpresa = ?, NIF = ?"
            ValoresTab = ColunasTab

            Dim IntrucSQL As String = "UPDATE tbEmpresas SET " & ValoresTab & " WHERE CodigoEmpresa = ?"
            Cmd.CommandText = IntrucSQL
            Cmd.CommandType = CommandType.Text
            Cmd.Connection = Cn
            Cmd.Parameters.AddWithValue("@NomeEmpresa", If(NomeEmpresa50, ""))
            Cmd.Parameters.AddWithValue("@NIF", If(Nif50, ""))
            ' Added last because the WHERE placeholder comes after the two SET placeholders.
            Cmd.Parameters.AddWithValue("@CodigoEmpresa", If(IdEmpresa50, ""))
            Dr = Cmd.ExecuteReader
            ' RecordsAffected gives the number of rows the UPDATE changed, so 0 means no row had
            ' that code.
            Dim NumReg As Integer = Dr.RecordsAffected

            Cn.Close()

            ' The function is declared As String, so these Boolean returns reach the caller as the
            ' text "True" or "False".
            If NumReg = 1 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Looks up a company by its code, using a positional ? parameter.
    ''' </summary>
    Shared Function BUSCAR_UMA_EMPRESA(St50 As String, IdEmpresa50 As String) As MultiEmpresa
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = St50
        Cn.Open()
        Dim Dr As OleDb.OleDbDataReader
        Dim Colunas As String = "CodigoEmpresa, NomeEmpresa, NIF, CaminhoWindows, DataRegisto, DataHoraRegisto, EhPadrao, EstaActivada"
        Dim InstrucSQL As String = "SELECT " & Colunas & " FROM tbEmpresas WHERE CodigoEmpresa = ?"
        InstrucSQL = InstrucSQL
        Cmd.CommandText = InstrucSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoEmpresa", If(IdEmpresa50, ""))
        Dr = Cmd.ExecuteReader
        ' A code with no row gives Nothing.
        If Not Dr.Read() Then
            Cn.Close()
            Return Nothing
        End If
        Dim Empr As New MultiEmpresa
        ' Null text columns become "Vazio" instead of Nothing.
        Empr.CodigoEmpresa = If(IsDBNull(Dr.Item("CodigoEmpresa")), "Vazio", Dr.Item("CodigoEmpresa").ToString)
        Empr.NomeEmpresa = If(IsDBNull(Dr.Item("NomeEmpresa")), "Vazio", Dr.Item("NomeEmpresa").ToString)
        Empr.NIF = If(IsDBNull(Dr.Item("NIF")), "Vazio", Dr.Item("NIF").ToString)
        Empr.CaminhoWindows = If(IsDBNull(Dr.Item("CaminhoWindows")), "Vazio", Dr.Item("CaminhoWindows").ToString)
        ' A null date falls back to the current date or time. A non-null date is turned into text
        ' and then converted back to Date with current culture rules.
        Empr.DataRegisto = If(IsDBNull(Dr.Item("DataRegisto")), Now.Date, Dr.Item("DataRegisto").ToString)
        Empr.DataHoraRegisto = If(IsDBNull(Dr.Item("DataHoraRegisto")), Now, Dr.Item("DataHoraRegisto").ToString)
        ' Null flags read as False. Otherwise the text of the value is converted back to Boolean.
        Empr.EhPadrao = If(IsDBNull(Dr.Item("EhPadrao")), False, Dr.Item("EhPadrao").ToString)
        Empr.EstaActivada = If(IsDBNull(Dr.Item("EstaActivada")), False, Dr.Item("EstaActivada").ToString)
        Cn.Close()
        Return Empr
    End Function

    ''' <summary>
    ''' Returns every company, ordered by NomeEmpresa, as full MultiEmpresa objects. An empty table
    ''' gives an empty list.
    ''' </summary>
    Shared Function LISTAR(String_de_Conexao50 As String) As List(Of MultiEmpresa)
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = String_de_Conexao50
        Cn.Open()
        Dim Dr As OleDb.OleDbDataReader
        Dim Colunas As String = "CodigoEmpresa"
        Dim InstrucSQL As String = "SELECT " & Colunas & " FROM tbEmpresas" & " " & "ORDER BY NomeEmpresa"
        InstrucSQL = InstrucSQL
        Cmd.CommandText = InstrucSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Dr = Cmd.ExecuteReader
        Dim LS As New List(Of MultiEmpresa)
        Dim Ct As Integer = 0
        Dim C As MultiEmpresa

        Do While Dr.Read
            C = New MultiEmpresa
            ' Each code triggers its own lookup on a second connection while this reader is still
            ' open. If the row is gone by then, Nothing is added to the list.
            C = MultiEmpresa.BUSCAR_UMA_EMPRESA(String_de_Conexao50, Dr.Item(0))
            LS.Add(C)
        Loop
        Cn.Close()
        Return LS
    End Function

    ''' <summary>
    ''' Sets EstaActivada for one code and returns True only if exactly one row changed.
    ''' </summary>
    Shared Function ACTIVAR_OU_DESACTIVAR_EMPRESA(StCon50 As String, IdEmpresa50 As String, Activar50 As Boolean) As Boolean
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim ValoresTabela As String
        Cn.ConnectionString = StCon50
        Cn.Open()
        Dim Dr As OleDb.OleDbDataReader

        ' The Boolean is concatenated into the SQL as the word True or False rather than passed as
        ' a parameter.
        ValoresTabela = "EstaActivada = " & Activar50 & ""
        Dim IntrucSQL As String = "UPDATE tbEmpresas SET " & ValoresTabela & " WHERE CodigoEmpresa = ?"
        Cmd.CommandText = IntrucSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoEmpresa", If(IdEmpresa50, ""))
        Dr = Cmd.ExecuteReader
        Dim NumReg As Integer = Dr.RecordsAffected
        Cn.Close()
        If NumReg = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Makes the given company the default and returns True only if exactly one row was updated.
    ''' </summary>
    Shared Function PADRONIZAR_UMA_EMPRESA(StCon50 As String, IdEmpresa50 As String) As Boolean
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim ValoresTabela As String
        Cn.ConnectionString = StCon50
        Cn.Open()
        Dim Dr As OleDb.OleDbDataReader

        ValoresTabela = "EhPadrao = True"
        Dim IntrucSQL As String = "UPDATE tbEmpresas SET " & ValoresTabela & " WHERE CodigoEmpresa = ?"
        Cmd.CommandText = IntrucSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoEmpresa", If(IdEmpresa50, ""))
        Dr = Cmd.ExecuteReader
        Dim NumReg As Integer = Dr.RecordsAffected
        Cn.Close()
        If NumReg = 1 Then
            ' This runs only after the target row is confirmed, so a code that doesn't exist
            ' leaves every other company's flag untouched. The result of the call is ignored.
            Call DESPADRONIZAR_TODAS_EMPRESAS(StCon50, IdEmpresa50)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears EhPadrao on every row except IdEmpresa50. It returns True whatever number of rows
    ''' changed, including zero.
    ''' </summary>
    Shared Function DESPADRONIZAR_TODAS_EMPRESAS(StCon50 As String, IdEmpresa50 As String) As Boolean
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim ValoresTabela As String
        Cn.ConnectionString = StCon50
        Cn.Open()
        Dim Dr As OleDb.OleDbDataReader

        ValoresTabela = "EhPadrao = False"
        ' The <> filter spares the company just made default, so afterwards it is the only row
        ' with EhPadrao set.
        Dim IntrucSQL As String = "UPDATE tbEmpresas SET " & ValoresTabela & " WHERE CodigoEmpresa <> ?"
        Cmd.CommandText = IntrucSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.AddWithValue("@CodigoEmpresa", If(IdEmpresa50, ""))
        Dr = Cmd.ExecuteReader
        Dim NumReg As Integer = Dr.RecordsAffected
        Cn.Close()
        If NumReg = 1 Then
            Return True
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' COUNT skips rows whose CodigoEmpresa is null, and an empty table gives 0.
    ''' </summary>
    Shared Function QUANTAS_EMPRESAS_TEMOS(St50 As String) As Integer
        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Cn.ConnectionString = St50
        Cn.Open()
        Dim Dr As OleDb.OleDbDataReader
        Dim InstrucSQL As String = "SELECT COUNT(CodigoEmpresa) FROM tbEmpresas"
        Cmd.CommandText = InstrucSQL
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Dr = Cmd.ExecuteReader
        Dr.Read()
        ' COUNT always returns exactly one row, so a single Read is enough before taking column 0.
        Dim Q As Integer = Dr.Item(0)
        Cn.Close()
        Return Q
    End Function

    Shared Function CRIAR_ESTRUTURA_COMPLETA_DA_NOVA_EMPRESA(NifDaEmpresa50 As String) As Boolean
        MessageBox.Show("ESTÁ EM EXECUSSÃO!")
        Return True
    End Function
End Class
