' Records licence registrations in tb00HistoricoLicenciamentos, and also holds shared methods that
' update, count and list rows of tb00AnoEconomico through OleDb. Each method opens its own
' connection from St50 and closes it before returning. ADICIONAR23 makes sure the history table
' exists through TabelaDoAccess, takes the next number from Buscas, builds a text code from that
' number and inserts the row. It returns the number. The tb00AnoEconomico methods return
' AnoEconomico27 objects wherever they return rows.
Imports System.Data.OleDb

Public Class HistoricoLicenciamento


    ''' <summary>
    ''' Row values of a history entry; the shared methods here neither fill nor read them.
    ''' </summary>
    Public Property CodigoHistorico As String
    Public Property Serial As String
    Public Property DataHora As DateTime
    Public Property CodigoModulo As String
    Public Property UsernameRegistador As String

    ''' <summary>
    ''' Retorna o número com que ficou inserido
    ''' </summary>
    ''' <param name="St50">String de conexão 50</param>
    ''' <param name="Serial50">Numero do serial 50</param>
    ''' <param name="IdModulo50">Id do módulo 50</param>
    ''' <param name="Username50">Username 50</param>
    ''' <returns>Retorna número de inserção na base de dados</returns>
    Public Shared Function ADICIONAR23(St50 As String, Serial50 As String, IdModulo50 As String, Username50 As String) As Integer
        Dim Nome_Tbela80 As String = "tb00HistoricoLicenciamentos"
        ' The table is checked, and created if absent, before BUSCAR_NOVA_NUMERACAO is asked about
        ' this table's Numeracao column.
        Dim esta_99 As Boolean = TabelaDoAccess.ESTA_TABELA_EXISTE_NO_BANCO_DE_DADOS(St50, Nome_Tbela80)
        If (Not esta_99) Then
            Dim foi77 As Boolean = TabelaDoAccess.CRIAR_TABELA_HISTORICO_DE_LICENCAS(St50)
            If (Not foi77) Then
                'Aqui não deveria continuar se não pudesse ver criado a tabela
                MessageBox.Show("A tabela histórico não existe e não foi possível criar.")
            End If
        End If

        Dim dataHOra As DateTime = DateAndTime.Now()
        Dim numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb00HistoricoLicenciamentos", "Numeracao")
        Dim numero_em_string As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(numeracao, 3) 'Converte número em string para salvar no banco de dados, mas com 3 caracteres de comprimento
        ' The code is "AAM" followed by the three-character text of numeracao, so a row's numeric
        ' key and text key come from the same number.
        Dim NOVO_CODIGO = "AAM" & numero_em_string
        'Gravar o novo ID obtido
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim Colunas_a_inserir_e_valor_dos_campos_do_Serial_Id_Modulo_Username As String = "Numeracao, IdHistoricoLecenciamento, Serial,"
        Dim Coluna_data_e_hora_do_registo_e_Dados_do_Modulo_Username As String = "DataHoraRegisto, CodigoDoModulo, Username"
        ' The two fragments are joined right after the comma; this column order decides which
        ' value lands in which column.
        Dim Nomes_das_colunas = Colunas_a_inserir_e_valor_dos_campos_do_Serial_Id_Modulo_Username & Coluna_data_e_hora_do_registo_e_Dados_do_Modulo_Username

        ' Only numeracao, the generated code and the timestamp are written into the SQL text; the
        ' serial, module and username go through the ? placeholders.
        Dim Primeira_parte_dos_valores = numeracao & ", '" & NOVO_CODIGO & "', ?,"
        ' dataHOra is turned into text in the current culture's format and quoted, so the database
        ' must accept that format for DataHoraRegisto.
        Dim Segunda_parte_dos_valores = "'" & dataHOra & "', ?, ?"
        Dim Todos_Valores_a_inserir = Primeira_parte_dos_valores & Segunda_parte_dos_valores
        Dim SQL = "INSERT INTO tb00HistoricoLicenciamentos (" & Nomes_das_colunas & ") VALUES (" & Todos_Valores_a_inserir & ")"

        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        ' OleDb binds ? placeholders by position, not by name, so these three must be added in the
        ' order Serial, CodigoDoModulo, Username; Nothing becomes an empty string.
        CM.Parameters.AddWithValue("@Serial", If(Serial50, ""))
        CM.Parameters.AddWithValue("@CodigoDoModulo", If(IdModulo50, ""))
        CM.Parameters.AddWithValue("@Username", If(Username50, ""))
        DR = CM.ExecuteReader

        CN.Close()
        Return numeracao 'Retornar o numero de inserção para que a camada de cima possa salvar o pedido
    End Function


    ''' <summary>
    ''' Changes the Designacao of a tb00AnoEconomico row through a positional parameter and returns
    ''' True only when exactly one row was updated.
    ''' </summary>
    Public Shared Function ACTUALIZAR(St50 As String, Ano50 As Integer, Designacao50 As String) As Boolean
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "UPDATE tb00AnoEconomico SET Designacao = ? WHERE AnoEconomico = " & Ano50
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        CM.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        DR = CM.ExecuteReader

        Dim NumeroDeActualizados As Integer = DR.RecordsAffected
        CN.Close()
        If NumeroDeActualizados = 1 Then
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Soft delete on tb00AnoEconomico. Returns True only when exactly one row was marked deleted.
    ''' </summary>
    Public Shared Function EXCLUIR(St50 As String, Ano_Economico50 As Integer) As Boolean
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim Condicao = " WHERE AnoEconomico = " & Ano_Economico50

        Dim SQL = "UPDATE tb00AnoEconomico SET Excluido = True" & Condicao
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader

        Dim NumeroDeActualizados As Integer = DR.RecordsAffected
        CN.Close()
        If NumeroDeActualizados = 1 Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Sets Padrao to False on every row of tb00AnoEconomico, since there is no WHERE clause.
    ''' </summary>
    Private Shared Sub DESPADRONIZAR_TODOS_ANOS(St50 As String)
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "UPDATE tb00AnoEconomico SET Padrao = False"
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader

        CN.Close()
    End Sub

    Public Shared Function BUSCAR_UM_ANO(St50 As String, Ano50 As Integer) As AnoEconomico27

    End Function

    ''' <summary>
    ''' Counts tb00AnoEconomico rows flagged Padrao, with no Excluido filter; the reader's Object
    ''' value is converted to Integer on return.
    ''' </summary>
    Public Shared Function CONTAR_ANOS_PADRAO1(St50 As String) As Integer
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "SELECT COUNT(AnoEconomico) FROM tb00AnoEconomico " &
            "WHERE Padrao = True"
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader
        DR.Read()
        Dim ContadorDosAnos = DR(0)
        CN.Close()
        Return ContadorDosAnos
    End Function


    ''' <summary>
    ''' True when at least one tb00AnoEconomico row has this year, whether or not it is marked
    ''' Excluido.
    ''' </summary>
    Public Shared Function ESTE_ANO_ECONOMICO_EXISTE(St50 As String, aNOeCONOMICO80 As Integer) As Boolean
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim Condicao = " WHERE AnoEconomico = " & aNOeCONOMICO80
        Dim SQL = "SELECT COUNT(AnoEconomico) FROM tb00AnoEconomico" & Condicao
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader

        DR.Read()
        Dim contador As Integer = DR(0)

        CN.Close()
        If contador >= 1 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns AnoEconomico27 objects whose designation contains the search text, which is wrapped
    ''' in % and passed as a parameter. Rows marked Excluido are skipped, and EstadoPT is derived
    ''' from Padrao as Activo or Inactivo.
    ''' </summary>
    Public Shared Function LISTAR_anos_economicos_por_designacao(St50 As String, Nome_do_Banco50 As String) As List(Of AnoEconomico27)
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "SELECT AnoEconomico, Designacao, Padrao FROM tb00AnoEconomico where Excluido = False and Designacao LIKE ? ORDER BY AnoEconomico"
        SQL = SQL
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        CM.Parameters.AddWithValue("@Designacao", "%" & Nome_do_Banco50 & "%")
        DR = CM.ExecuteReader

        Dim LISTA As New List(Of AnoEconomico27)
        While DR.Read()
            'Criar cada objecto para registar na tabela

            Dim u As New AnoEconomico27

            u.AnoEc = DR.GetInt32(0)
            u.Designacao = DR.GetString(1)
            u.Eh_Padrao = DR.GetBoolean(2)

            If u.Eh_Padrao Then
                u.EstadoPT = "Activo"
            Else
                u.EstadoPT = "Inactivo"
            End If
            LISTA.Add(u)
        End While
        CN.Close()
        Return LISTA
    End Function


End Class
