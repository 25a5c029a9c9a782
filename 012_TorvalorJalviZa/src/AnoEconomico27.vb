' Reads and writes rows of tb00AnoEconomico through OleDb, and each shared method opens its own
' connection from the St50 connection string and closes it before it returns. An instance only
' carries one row's values: the year, the designation, the Padrao flag and the derived EstadoPT
' text. Adding a year always goes on to make it the sole default, because ADICIONAR23 inserts the
' row and then ACTUALIZAR_ANO_COMO_PADRAO1 clears Padrao on every row before setting it on the new
' one. BUSCAR_ANO_PADRAO relies on CONTAR_ANOS_PADRAO1 and creates a current-year default when
' none exists. The listing methods leave out rows whose Excluido flag is True, and that flag is
' how EXCLUIR removes a year.
Imports System.Data.OleDb

Public Class AnoEconomico27

    ''' <summary>
    ''' Holds the year as text; BUSCAR_UM_ANO and the designation listing assign it an Int32 read
    ''' from the database, which VB converts implicitly.
    ''' </summary>
    Public Property AnoEc As String

    Public Property Designacao As String

    Public Property Eh_Padrao As Boolean

    ''' <summary>
    ''' Set to "Activo" when Eh_Padrao is True and to "Inactivo" otherwise by the methods that read
    ''' rows; it has no column in the table.
    ''' </summary>
    Public Property EstadoPT As String

    Public Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Inserts a year, makes it the default and returns the year it stored. If Ano_Economico50 is
    ''' left at 0, the number comes from Buscas.BUSCAR_NOVA_NUMERACAO over the AnoEconomico column.
    ''' Any other value is used as given, so passing 7 builds VALUES (7, '7', True).
    ''' </summary>
    Public Shared Function ADICIONAR23(St50 As String, Optional Ano_Economico50 As Integer = 0) As Integer
        ' The current year is only a starting value, since both branches below overwrite it.
        Dim aNOVAnUMERAÇÃO As Integer = DateTime.Now.Year
        If Ano_Economico50 = 0 Then
            aNOVAnUMERAÇÃO = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb00AnoEconomico", "AnoEconomico")
        Else
            aNOVAnUMERAÇÃO = Ano_Economico50
        End If

        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()

        Dim DR As OleDbDataReader
        Dim Colunas_a_inserir As String = "AnoEconomico, Designacao, Padrao"
        ' Designacao starts out as the year's own digits in quotes; the year is an Integer, so the
        ' concatenated text cannot contain a quote.
        Dim Valores_a_inserir = aNOVAnUMERAÇÃO & ", '" & aNOVAnUMERAÇÃO.ToString() & "', " & "True"
        Dim SQL = "INSERT INTO tb00AnoEconomico (" & Colunas_a_inserir & ") VALUES (" & Valores_a_inserir & ")"

        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader
        CN.Close()

        'Actualizar ano inserido como padrão
        ACTUALIZAR_ANO_COMO_PADRAO1(St50, aNOVAnUMERAÇÃO)

        Return aNOVAnUMERAÇÃO 'Esta função retorna o valor registado na numeração
    End Function

    ''' <summary>
    ''' Renames one year. The designation goes through a positional ? parameter, with Nothing turned
    ''' into an empty string, while the Integer year is concatenated into the WHERE clause. The
    ''' method returns True only when exactly one row changed, so a year that does not exist gives
    ''' False.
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
    ''' Makes Ano50 the only default. DESPADRONIZAR_TODOS_ANOS first sets Padrao to False on all
    ''' rows over its own connection, and then this update sets it to True on the matching row. If
    ''' Ano50 matches no row, the table is left with no default, and BUSCAR_ANO_PADRAO then creates
    ''' one.
    ''' </summary>
    Public Shared Sub ACTUALIZAR_ANO_COMO_PADRAO1(St50 As String, Ano50 As Integer)
        DESPADRONIZAR_TODOS_ANOS(St50)
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "UPDATE tb00AnoEconomico SET Padrao = True WHERE AnoEconomico = " & Ano50
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader

        CN.Close()

    End Sub

    ''' <summary>
    ''' Soft delete: it sets Excluido instead of removing the row. The year drops out of the
    ''' listings, but BUSCAR_UM_ANO and ESTE_ANO_ECONOMICO_EXISTE still find it. Its Padrao flag is
    ''' left as it was.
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
    ''' Clears Padrao on every row, since there is no WHERE clause; it is reached only through
    ''' ACTUALIZAR_ANO_COMO_PADRAO1.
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

    ''' <summary>
    ''' Reads one year by number without checking Excluido. The first row is read without testing
    ''' what Read returns, so the year must exist and its Designacao must be non-null for GetString.
    ''' </summary>
    Public Shared Function BUSCAR_UM_ANO(St50 As String, Ano50 As Integer) As AnoEconomico27

        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "SELECT AnoEconomico, Designacao, Padrao FROM tb00AnoEconomico " &
            " WHERE AnoEconomico = " & Ano50
        SQL = SQL
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader
        DR.Read()

        Dim u As New AnoEconomico27

        u.AnoEc = DR.GetInt32(0)
        u.Designacao = DR.GetString(1)
        u.Eh_Padrao = DR.GetBoolean(2)

        If u.Eh_Padrao Then
            u.EstadoPT = "Activo"
        Else
            u.EstadoPT = "Inactivo"
        End If
        CN.Close()
        Return u
    End Function

    ''' <summary>
    ''' Returns the default year's number, or -1 when no row is flagged. In that case it also
    ''' inserts the current calendar year through ADICIONAR23, which makes that year the default, so
    ''' a second call returns it. When several rows are flagged, the first row the query returns is
    ''' used.
    ''' </summary>
    Public Shared Function BUSCAR_ANO_PADRAO(St50 As String) As Integer

        If AnoEconomico27.CONTAR_ANOS_PADRAO1(St50) > 0 Then
            Dim CN As OleDbConnection = New OleDbConnection()
            Dim CM As OleDbCommand = New OleDbCommand()
            CN.ConnectionString = St50
            CN.Open()
            Dim DR As OleDbDataReader

            Dim SQL = "SELECT AnoEconomico FROM tb00AnoEconomico " &
            "WHERE Padrao = True"
            SQL = SQL
            CM.CommandText = SQL
            CM.CommandType = CommandType.Text
            CM.Connection = CN
            DR = CM.ExecuteReader
            DR.Read()
            Dim anoPadrao = DR.GetInt32(0)
            CN.Close()
            Return anoPadrao
        End If

        ' The year is passed as a nonzero Ano_Economico50, so ADICIONAR23 uses it directly and
        ' does not ask BUSCAR_NOVA_NUMERACAO for a number.
        Dim AnoComoString = DateTime.Now.Year
        AnoEconomico27.ADICIONAR23(St50, AnoComoString)
        Return -1
    End Function

    ''' <summary>
    ''' Counts rows with Padrao set to True, including rows marked Excluido; the reader's Object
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
    ''' Checks for the year with a COUNT over all rows, whether marked Excluido or not; any count of
    ''' 1 or more gives True.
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

    Public Shared Function CONTAR_TODOS_ANOS(St50 As String) As Integer
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "SELECT COUNT(AnoEconomico) FROM tb00AnoEconomico WHERE Padrao = True"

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
    ''' Collects the years of rows not marked Excluido in ascending order. It then fetches each one
    ''' again with BUSCAR_UM_ANO, which opens a second connection for each row while this reader is
    ''' still open.
    ''' </summary>
    Public Shared Function LISTAR_anos_economicos(St50 As String) As List(Of AnoEconomico27)
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "SELECT AnoEconomico FROM tb00AnoEconomico where Excluido = False ORDER BY AnoEconomico"
        SQL = SQL
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader

        Dim LISTA As New List(Of AnoEconomico27)
        While DR.Read()
            'Criar cada objecto para registar na tabela
            Dim anoec As Integer = DR("AnoEconomico")
            Dim r = New AnoEconomico27
            r = AnoEconomico27.BUSCAR_UM_ANO(St50, anoec)

            LISTA.Add(r)
        End While
        CN.Close()
        Return LISTA
    End Function

    ''' <summary>
    ''' Matches designations that contain Nome_do_Banco50, which is wrapped in % on both sides and
    ''' passed as a parameter, so searching for 20 matches any designation containing 20. Rows
    ''' marked Excluido are left out, and results come back in year order.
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

    ''' <summary>
    ''' Returns only the year numbers of rows not marked Excluido, in ascending order, without
    ''' building AnoEconomico27 objects.
    ''' </summary>
    Public Shared Function LISTAR_NOMES(St50 As String) As List(Of Integer)
        Dim CN As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()
        CN.ConnectionString = St50
        CN.Open()
        Dim DR As OleDbDataReader

        Dim SQL = "SELECT AnoEconomico FROM tb00AnoEconomico where Excluido = False ORDER BY AnoEconomico"
        SQL = SQL
        CM.CommandText = SQL
        CM.CommandType = CommandType.Text
        CM.Connection = CN
        DR = CM.ExecuteReader

        Dim LISTA As New List(Of Integer)
        While DR.Read()
            'Criar cada objecto para registar na tabela
            LISTA.Add(DR.GetInt32(0))
        End While
        CN.Close()
        Return LISTA
    End Function

End Class
