''' <summary>
''' Reads and maintains the currencies in table tb100Moedas: their names, exchange rates, whether
''' each is active, and which one is the default. Each instance keeps the OleDb connection string
''' from its constructor, and every method opens and closes its own connection around one command,
''' binding ? parameters by position. Adding a currency is refused, and updates report success only
''' when exactly one row changed. Setting the default first clears the flag on every row, then sets
''' it on one. The listing methods either load full records one code at a time or return only the
''' names or codes of active currencies.
''' </summary>
Public Class Moeda
    Public Property Numeracao As Integer
    Public Property CodigoMoeda As String
    Public Property NomeMoeda As String
    Public Property TaxaDeCambio As Double
    Public Property EhPadrao As Boolean
    Public Property EstaActivo As Boolean
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Does no database work: it only shows a message to the user and always returns False.
    ''' </summary>
    Public Function ADICIONAR(Id_Moeda50 As String, Designacao50 As String, Taxa80 As Double) As Boolean
        MessageBox.Show("Não é permitido adicionar nova moeda. Contacte o desenvolvedor")
        Return False
    End Function

    ''' <summary>
    ''' Updates the name and rate of one currency and returns True only when exactly one row
    ''' changed.
    ''' </summary>
    Public Function ACTUALIZAR(Id_Moeda50 As String, Designacao50 As String, Taxa50 As Double) As Boolean
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        ' The rate is written into the SQL text as a quoted value, so only two ? parameters
        ' remain, bound in the order name then code; adding a parameter before them changes that
        ' order.
        Dim primeira_parte = "NomeDaMoeda = ?, TaxaDeCambio = '" & Taxa50 & "'"
        Dim quarta_parte = " WHERE CodigoMoeda = ?"
        Dim sql = "UPDATE tb100Moedas SET " + primeira_parte & quarta_parte & ""

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@NomeDaMoeda", If(Designacao50, ""))
        COMM.Parameters.AddWithValue("@CodigoMoeda", If(Id_Moeda50, ""))
        LEITOR = COMM.ExecuteReader
        Dim resultado As Integer = LEITOR.RecordsAffected
        CONN.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True only when exactly one currency is active; no active currency, or several, gives False.
    ''' </summary>
    Public Function EH_SISTEMA_UNIMOEDA() As Boolean
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        Dim terceira_parte = " WHERE Activo = True"
        Dim sql = "SELECT COUNT(CodigoMoeda) FROM tb100Moedas" + terceira_parte & ""
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim resultado As Integer = LEITOR.Item(0)
        CONN.Close()
        Return resultado = 1
    End Function

    ''' <summary>
    ''' Sets Activo from the flag, so the same method both activates and deactivates; it returns
    ''' True when exactly one row changed.
    ''' </summary>
    Public Function DESACTIVAR_DESACTIVAR(CodigoMoeda50 As String, Activar50 As Boolean) As Boolean
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        ' The Boolean is concatenated as its text, True or False, the same literal form the other
        ' queries in this class use for Activo.
        Dim sql = "UPDATE tb100Moedas SET Activo = " & Activar50 & " WHERE CodigoMoeda = ?"
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoMoeda", If(CodigoMoeda50, ""))
        LEITOR = COMM.ExecuteReader
        Dim resultado As Integer = LEITOR.RecordsAffected
        CONN.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Makes one currency the default: DESPADRONIZAR_TUDO clears every row first, then the flag is
    ''' set on the given code. The two updates run on separate connections one after the other, and
    ''' the result reflects only the second. An unknown code therefore leaves no default at all and
    ''' returns False.
    ''' </summary>
    Public Function padronizar(CodigoMoeda50 As String, Activar50 As Boolean) As Boolean
        Dim moeda80 As New Moeda(String_de_conexao_local80)
        moeda80.DESPADRONIZAR_TUDO()
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        Dim sql = "UPDATE tb100Moedas SET Padrao = True WHERE CodigoMoeda = ?"
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoMoeda", If(CodigoMoeda50, ""))
        LEITOR = COMM.ExecuteReader
        Dim resultado As Integer = LEITOR.RecordsAffected
        CONN.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears Padrao on every row. It returns True only when exactly one row was updated, so a
    ''' table of three currencies returns False even though all three were cleared; padronizar
    ''' ignores this result.
    ''' </summary>
    Private Function DESPADRONIZAR_TUDO() As Boolean
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        Dim sql = "UPDATE tb100Moedas SET Padrao = False"
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        LEITOR = COMM.ExecuteReader
        Dim resultado As Integer = LEITOR.RecordsAffected
        CONN.Close()
        If resultado = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads one currency by its code. The result of Read is not checked, so an unknown code makes
    ''' the first Item access throw instead of returning Nothing.
    ''' </summary>
    Public Function BUSCAR_UM_IMPOSTO_POR_CODIGO(CodigoMoeda50 As String) As Moeda
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        Dim primeira_parte As String = "CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao"
        Dim segunda_parte As String = "tb100Moedas"
        Dim terceira_parte As String = " where CodigoMoeda = ?"
        Dim sql = "SELECT " & primeira_parte & " FROM " & segunda_parte & terceira_parte & ""
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoMoeda", If(CodigoMoeda50, ""))
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim moeda1 As New Moeda(String_de_conexao_local80)
        moeda1.CodigoMoeda = LEITOR.Item(0)
        moeda1.NomeMoeda = LEITOR.Item(1)
        ' The rate passes through Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL with 4 as its second
        ' argument; BUSCAR_A_MOEDA_PADRAO and BUSCAR_TAXA_POR_CODIGO return the stored value
        ' unchanged.
        moeda1.TaxaDeCambio = Torvalor.Converter.DEFINIR_PRECISAO_DECIMAL(CDbl(LEITOR.Item(2)), 4)
        moeda1.EstaActivo = LEITOR.Item(3)
        moeda1.EhPadrao = LEITOR.Item(4)

        CONN.Close()
        Return moeda1
    End Function
    ''' <summary>
    ''' Returns the first row flagged Padrao; if no row is flagged, reading the columns throws
    ''' because Read found no row.
    ''' </summary>
    Public Function BUSCAR_A_MOEDA_PADRAO() As Moeda
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        Dim primeira_parte As String = "CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao"
        Dim segunda_parte As String = "tb100Moedas"
        Dim terceira_parte As String = " where Padrao = True"
        Dim sql = "SELECT " & primeira_parte & " FROM " & segunda_parte & terceira_parte & ""
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim moeda1 As New Moeda(String_de_conexao_local80)
        moeda1.CodigoMoeda = LEITOR.Item(0)
        moeda1.NomeMoeda = LEITOR.Item(1)
        moeda1.TaxaDeCambio = LEITOR.Item(2)
        moeda1.EstaActivo = LEITOR.Item(3)
        moeda1.EhPadrao = LEITOR.Item(4)

        CONN.Close()
        Return moeda1
    End Function
    ''' <summary>
    ''' Lists every currency, active or not. For each code read, BUSCAR_UM_IMPOSTO_POR_CODIGO opens
    ''' its own connection and builds the record, so the rates here go through the same
    ''' DEFINIR_PRECISAO_DECIMAL step.
    ''' </summary>
    Public Function LISTAR_TODOS() As List(Of Moeda)
        Dim moeda10 As New Moeda(String_de_conexao_local80)
        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader

        Dim primeira_parte As String = "CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao"
        Dim sql = "SELECT " & primeira_parte & " FROM tb100Moedas"
        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        LEITOR = COMM.ExecuteReader
        Dim Lista_de_contas_encontradas As New List(Of Moeda)
        Dim contador = 0
        While LEITOR.Read = True
            contador += 1
            Dim Codigo As String = LEITOR.GetString(0)
            Dim moeda1 As New Moeda(String_de_conexao_local80)
            moeda1 = moeda10.BUSCAR_UM_IMPOSTO_POR_CODIGO(Codigo)
            ' Numeracao is the 1-based position in this list: the second code read gets 2.
            moeda1.Numeracao = contador
            Lista_de_contas_encontradas.Add(moeda1)
        End While
        CONN.Close()
        Return Lista_de_contas_encontradas
    End Function
    ''' <summary>
    ''' Returns the names of active currencies only, in the order the provider returns them.
    ''' </summary>
    Public Function LISTAR_TODOS_NOMES() As List(Of String)

        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        Dim terceira_parte = " where Activo = True"
        Dim sql = "SELECT NomedaMoeda FROM tb100Moedas" & terceira_parte & ""

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        LEITOR = COMM.ExecuteReader
        Dim Lista_nomes As New List(Of String)
        While LEITOR.Read = True
            Lista_nomes.Add(LEITOR.GetString(0))
        End While
        CONN.Close()
        Return Lista_nomes
    End Function
    ''' <summary>
    ''' Returns the codes of active currencies only, filtered by the same condition as
    ''' LISTAR_TODOS_NOMES.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)

        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        Dim terceira_parte = " where Activo = True"
        Dim sql = "SELECT CodigoMoeda FROM tb100Moedas" & terceira_parte & ""

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        LEITOR = COMM.ExecuteReader
        Dim Lista_codigos As New List(Of String)
        While LEITOR.Read = True
            Lista_codigos.Add(LEITOR.GetString(0))
        End While
        CONN.Close()
        Return Lista_codigos
    End Function
    ''' <summary>
    ''' Returns the name of the currency with the given code. GetString throws when the code is
    ''' unknown, and also when the name is NULL.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO(cODIGO50 As String) As String

        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        Dim sql = "SELECT NomedaMoeda FROM tb100Moedas WHERE CodigoMoeda = ?"

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoMoeda", If(cODIGO50, ""))
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim resultado = LEITOR.GetString(0)
        CONN.Close()
        Return resultado
    End Function
    ''' <summary>
    ''' Returns the stored rate for the code, without the precision step used in
    ''' BUSCAR_UM_IMPOSTO_POR_CODIGO; an unknown code makes the read throw.
    ''' </summary>
    Public Function BUSCAR_TAXA_POR_CODIGO(cODIGO50 As String) As Double

        Dim CONN As New OleDb.OleDbConnection
        Dim COMM As New OleDb.OleDbCommand
        CONN.ConnectionString = String_de_conexao_local80
        CONN.Open()
        Dim LEITOR As OleDb.OleDbDataReader


        Dim sql = "SELECT TaxaDeCambio FROM tb100Moedas WHERE CodigoMoeda = ?"

        COMM.CommandText = sql
        COMM.CommandType = CommandType.Text
        COMM.Connection = CONN
        COMM.Parameters.AddWithValue("@CodigoMoeda", If(cODIGO50, ""))
        LEITOR = COMM.ExecuteReader
        LEITOR.Read()
        Dim resultado As Double = LEITOR.Item(0)
        CONN.Close()
        Return resultado
    End Function


End Class
