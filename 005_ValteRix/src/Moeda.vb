' Reads and updates the currency table tb100Moedas through OLE DB. Each instance holds a
' connection string and also serves as the data record for one currency. Every query method opens
' a fresh connection from that string for its single command. The UPDATE methods report success
' only when RecordsAffected is exactly 1. Lookups that build Moeda objects pass the same
' connection string on. LISTAR_TODOS calls BUSCAR_UM_IMPOSTO_POR_CODIGO once per row. padronizar
' clears every default flag through DESPADRONIZAR_TUDO before setting one.
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class Moeda

    ''' <summary>
    ''' Position of the currency in the list built by LISTAR_TODOS, starting at 1. It stays 0 on
    ''' objects returned by the single-row lookups.
    ''' </summary>
    Property Numeracao As Integer

    Property CodigoMoeda As String
    Property NomeMoeda As String
    Property TaxaDeCambio As Double
    ''' <summary>
    ''' These mirror the Padrao and Activo columns at read time. padronizar and
    ''' DESACTIVAR_DESACTIVAR change the table but not these properties on an object already loaded.
    ''' </summary>
    Property EhPadrao As Boolean

    Property EstaActivo As Boolean

    ''' <summary>
    ''' Every query method builds its own OleDbConnection from this string. Objects created by the
    ''' lookups receive the same string, so they can run queries themselves.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)

        Me.String_de_conexao_local80 = String_de_conexao_local50

    End Sub

    ''' <summary>
    ''' Only shows a message and touches no table. With no Return statement the result is the
    ''' default False, so callers see the add as not done.
    ''' </summary>
    Public Function ADICIONAR(Id_Moeda50 As String, Designacao50 As String, Taxa80 As Double) As Boolean

        MessageBox.Show("Não é permitido adicionar nova moeda. Contacte o desenvolvedor")
    End Function

    Public Function ACTUALIZAR(Id_Moeda50 As String, Designacao50 As String, Taxa50 As Double) As Boolean

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        ' OLE DB ignores parameter names and binds the ? markers by position. The three
        ' AddWithValue calls below must therefore stay in the order name, rate, code.
        Dim campos As String = "NomeDaMoeda = ?, TaxaDeCambio = ?"
        Dim condicao As String = " WHERE CodigoMoeda = ?"

        Dim SQL_COMMAND_TEXT As String = "UPDATE tb100Moedas SET " & campos & condicao & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
            ' A Nothing argument is sent as an empty string rather than as Nothing.
            .Parameters.AddWithValue("@NomeDaMoeda", If(Designacao50, ""))
            .Parameters.AddWithValue("@TaxaDeCambio", Taxa50)
            .Parameters.AddWithValue("@CodigoMoeda", If(Id_Moeda50, ""))
        End With

        ' ExecuteReader runs the UPDATE, and RecordsAffected then gives the rows changed. Example:
        ' an unknown code changes 0 rows and yields False, and a code stored twice would give 2
        ' and also False.
        VW_Dados = comando.ExecuteReader

        Dim quantidade_registos As Integer = VW_Dados.RecordsAffected

        conexao.Close()

        If quantidade_registos = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function EH_SISTEMA_UNIMOEDA() As Boolean

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        ' Counts only active currencies. The result is True exactly when one is active, so 0 or 2
        ' active rows both give False.
        Dim condição As String = " WHERE Activo = True"

        Dim SQL_COMMAND_TEXT As String = "SELECT COUNT(CodigoMoeda) FROM tb100Moedas" & condição & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        VW_Dados = comando.ExecuteReader()

        VW_Dados.Read()
        ' COUNT without GROUP BY returns a single row, so the result of Read is not tested before
        ' column 0 is taken.
        Dim DADO_VIVA_IMPOSTO As Integer = VW_Dados.Item(0)

        conexao.Close()

        Return DADO_VIVA_IMPOSTO = 1

    End Function

    Public Function DESACTIVAR_DESACTIVAR(CodigoMoeda50 As String, Activar50 As Boolean) As Boolean

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        ' Activar50 is concatenated, and a VB Boolean becomes the text True or False. So True
        ' gives "UPDATE tb100Moedas SET Activo = True WHERE CodigoMoeda = ?", the same literal
        ' style the other queries use for Boolean columns.
        Dim SQL_COMMAND_TEXT As String = "UPDATE tb100Moedas SET Activo = " & Activar50 & " WHERE CodigoMoeda = ?"

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
            .Parameters.AddWithValue("@CodigoMoeda", If(CodigoMoeda50, ""))
        End With

        VW_Dados = comando.ExecuteReader

        Dim quantidade_registos As Integer = VW_Dados.RecordsAffected

        conexao.Close()

        If quantidade_registos = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function padronizar(CodigoMoeda50 As String, Activar50 As Boolean) As Boolean

        ' DESPADRONIZAR_TUDO is private but callable on another instance of the same class. It
        ' clears Padrao on every row first, so at most one row carries it after the update below.
        ' Its result is not checked.
        Dim NovoMoeda As New Moeda(Me.String_de_conexao_local80)

        NovoMoeda.DESPADRONIZAR_TUDO()

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        ' If the code matches no row, the clear above has already run. No currency is then the
        ' default, and the method returns False.
        Dim SQL_COMMAND_TEXT As String = "UPDATE tb100Moedas SET Padrao = True WHERE CodigoMoeda = ?"

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
            .Parameters.AddWithValue("@CodigoMoeda", If(CodigoMoeda50, ""))
        End With

        VW_Dados = comando.ExecuteReader

        Dim quantidade_registos As Integer = VW_Dados.RecordsAffected

        conexao.Close()

        If quantidade_registos = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Clears Padrao on the whole table. Its True result only means exactly one row was updated,
    ''' because the UPDATE has no WHERE and touches every row.
    ''' </summary>
    Private Function DESPADRONIZAR_TUDO() As Boolean

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        Dim SQL_COMMAND_TEXT As String = "UPDATE tb100Moedas SET Padrao = False"

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        VW_Dados = comando.ExecuteReader

        Dim quantidade_registos As Integer = VW_Dados.RecordsAffected

        conexao.Close()

        If quantidade_registos = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function BUSCAR_UM_IMPOSTO_POR_CODIGO(CodigoMoeda50 As String) As Moeda

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        Dim campos As String = "CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao"
        Dim tabela As String = "tb100Moedas"
        Dim condição As String = " where CodigoMoeda = ?"

        Dim SQL_COMMAND_TEXT As String = "SELECT " & campos & " FROM " & tabela & condição & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
            .Parameters.AddWithValue("@CodigoMoeda", If(CodigoMoeda50, ""))
        End With

        VW_Dados = comando.ExecuteReader()

        ' When no row matches, the method returns Nothing; otherwise only the first row is read.
        If Not VW_Dados.Read() Then
            conexao.Close()
            Return Nothing
        End If
        ' The returned object carries the same connection string, so it can run lookups itself.
        ' Numeracao is left at 0.
        Dim uma_moeda As New Moeda(Me.String_de_conexao_local80)

        uma_moeda.CodigoMoeda = VW_Dados.Item(0)
        uma_moeda.NomeMoeda = VW_Dados.Item(1)
        uma_moeda.TaxaDeCambio = VW_Dados.Item(2)
        uma_moeda.EstaActivo = VW_Dados.Item(3)
        uma_moeda.EhPadrao = VW_Dados.Item(4)

        conexao.Close()

        Return uma_moeda

    End Function

    Public Function BUSCAR_A_MOEDA_PADRAO() As Moeda

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VW_Dados As OleDbDataReader

        Dim campos As String = "CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao"
        Dim tabela As String = "tb100Moedas"
        Dim condição As String = " where Padrao = True"

        Dim SQL_COMMAND_TEXT As String = "SELECT " & campos & " FROM " & tabela & condição & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        ' Created before the query but returned only when a row is read; an empty result returns
        ' Nothing instead.
        Dim uma_moeda As New Moeda(Me.String_de_conexao_local80)

        ' Finally closes the connection also on the early Return Nothing and when the query or a
        ' conversion throws.
        Try
            VW_Dados = comando.ExecuteReader()

            If Not VW_Dados.Read() Then Return Nothing

            ' There is no ORDER BY, so if several rows have Padrao True, the first one the
            ' provider returns is taken.
            uma_moeda.CodigoMoeda = VW_Dados.Item(0)
            uma_moeda.NomeMoeda = VW_Dados.Item(1)
            uma_moeda.TaxaDeCambio = VW_Dados.Item(2)
            uma_moeda.EstaActivo = VW_Dados.Item(3)
            uma_moeda.EhPadrao = VW_Dados.Item(4)
        Finally
            conexao.Close()
        End Try

        Return uma_moeda

    End Function

    Public Function LISTAR_TODOS() As List(Of Moeda)

        Dim MOEDA_MODELO As New Moeda(Me.String_de_conexao_local80)

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VIEW_DATA As OleDbDataReader

        Dim campos As String = "CodigoMoeda, NomeDaMoeda, TaxaDeCambio, Activo, Padrao"

        ' There is no Activo filter, so inactive currencies are listed too, unlike
        ' LISTAR_TODOS_NOMES and LISTAR_TODOS_CODIGOS.
        Dim SQL_COMMAND_TEXT As String = "SELECT " & campos & " FROM tb100Moedas"

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        VIEW_DATA = comando.ExecuteReader()

        Dim LISTA_DE_MOEDA As New List(Of Moeda)

        Dim x As Integer = 0

        ' Only the code is taken from each row, and the full record comes from
        ' BUSCAR_UM_IMPOSTO_POR_CODIGO. That call opens a second connection while this reader is
        ' still open, so each currency costs one extra query.
        While VIEW_DATA.Read
            x = x + 1
            Dim CodigoMoeda As String = VIEW_DATA.GetString(0)
            Dim UmaMoeda As New Moeda(Me.String_de_conexao_local80)
            UmaMoeda = MOEDA_MODELO.BUSCAR_UM_IMPOSTO_POR_CODIGO(CodigoMoeda)
            ' x counts rows in read order, so the third row read gets Numeracao 3.
            UmaMoeda.Numeracao = x
            LISTA_DE_MOEDA.Add(UmaMoeda)
        End While

        conexao.Close()

        Return LISTA_DE_MOEDA

    End Function

    Public Function LISTAR_TODOS_NOMES() As List(Of String)

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VIEW_DATA As OleDbDataReader

        ' Only active currencies are returned. Their order is whatever the provider gives, since
        ' there is no ORDER BY.
        Dim condição As String = " where Activo = True"

        Dim SQL_COMMAND_TEXT As String = "SELECT NomedaMoeda FROM tb100Moedas" & condição & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        VIEW_DATA = comando.ExecuteReader()

        Dim NOMES_DE_MOEDA As New List(Of String)

        While VIEW_DATA.Read
            NOMES_DE_MOEDA.Add(VIEW_DATA.GetString(0))
        End While

        conexao.Close()

        Return NOMES_DE_MOEDA

    End Function

    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VIEW_DATA As OleDbDataReader

        Dim condição As String = " where Activo = True"

        Dim SQL_COMMAND_TEXT As String = "SELECT CodigoMoeda FROM tb100Moedas" & condição & ""

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
        End With

        VIEW_DATA = comando.ExecuteReader()

        Dim CODIGOS_DE_MOEDA As New List(Of String)

        While VIEW_DATA.Read
            CODIGOS_DE_MOEDA.Add(VIEW_DATA.GetString(0))
        End While

        conexao.Close()

        Return CODIGOS_DE_MOEDA

    End Function

    Public Function BUSCAR_NOME_POR_CODIGO(cODIGO50 As String) As String

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VIEW_DATA As OleDbDataReader

        ' Matches by code regardless of Activo, so an inactive currency's name is still found.
        ' Nothing is returned when no row matches.
        Dim SQL_COMMAND_TEXT As String = "SELECT NomedaMoeda FROM tb100Moedas WHERE CodigoMoeda = ?"

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
            .Parameters.AddWithValue("@CodigoMoeda", If(cODIGO50, ""))
        End With

        VIEW_DATA = comando.ExecuteReader()

        If Not VIEW_DATA.Read() Then
            conexao.Close()
            Return Nothing
        End If
        Dim NOME_DE_MOEDA As String = VIEW_DATA.GetString(0)

        conexao.Close()

        Return NOME_DE_MOEDA

    End Function

    Public Function BUSCAR_TAXA_POR_CODIGO(cODIGO50 As String) As Double

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand

        conexao.ConnectionString = Me.String_de_conexao_local80
        conexao.Open()

        Dim VIEW_DATA As OleDbDataReader

        Dim SQL_COMMAND_TEXT As String = "SELECT TaxaDeCambio FROM tb100Moedas WHERE CodigoMoeda = ?"

        With comando
            .CommandText = SQL_COMMAND_TEXT
            .CommandType = CommandType.Text
            .Connection = conexao
            .Parameters.AddWithValue("@CodigoMoeda", If(cODIGO50, ""))
        End With

        VIEW_DATA = comando.ExecuteReader()

        ' Nothing converted to Double is 0.0, so an unknown code returns 0, the same as a stored
        ' rate of zero.
        If Not VIEW_DATA.Read() Then
            conexao.Close()
            Return Nothing
        End If
        Dim TAXA_DE_MOEDA As Double = VIEW_DATA.Item(0)

        conexao.Close()

        Return TAXA_DE_MOEDA

    End Function

End Class
