''' <summary>
''' Reads and writes rows of the Tb00Modulos table through OleDb, with shared methods that each open
''' their own connection from the connection string passed in and close it before returning.
''' Instances are filled only by BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO. The listing methods first
''' read matching codes and then call that lookup once per code to build each object. Rows are never
''' physically removed: EXCLUIR sets the Excluido flag, and the listing methods show only rows where
''' it is False. New rows get their Numeracao from Buscas.BUSCAR_NOVA_NUMERACAO before the INSERT
''' runs.
''' </summary>
Public Class ModulosDoSoftware

#Region "Atributos"
    ''' <summary>
    ''' Filled from the CodigoModulo column, so it holds the module code.
    ''' </summary>
    Property CodigoPais As String
    Property Designacao As String
    ''' <summary>
    ''' Filled from the Observacao column.
    ''' </summary>
    Property CodigoISO As String
    Property Apelido As String
#End Region

#Region "Metodos-CRUD"
    ''' <summary>
    ''' Takes the next Numeracao from Buscas before opening its own connection. That number is
    ''' written into the SQL text as a literal, while the four text values go through parameters.
    ''' Excluido starts as False, so the new row appears in the filtered lists. The method returns
    ''' True whenever no exception is raised.
    ''' </summary>
    Public Shared Function ADICIONAR1(ByVal String_de_Conexao50 As String, ByVal Codigo50 As String, ByVal Designacao50 As String, ByVal Observacao50 As String, ByVal Apelido50 As String) As Boolean
        Dim senha As String

        Dim NovoNumero As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00Modulos", "Numeracao")


        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Ligacao.ConnectionString = String_de_Conexao50
        Ligacao.Open()
        Dim Leitor As OleDb.OleDbDataReader

        Dim Campos As String = "Numeracao, CodigoModulo, Designacao, Observacao, Apelido, Excluido"
        ' Example: NovoNumero 7 gives the text "7, ?, ?, ?, ?, False".
        Dim Valores As String = "" & NovoNumero & ", ?, ?, ?, ?, False"
        Dim Sql_Command As String = "INSERT INTO Tb00Modulos (" & Campos & ") VALUES (" & Valores & ")"
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' OleDb binds the ? markers by position, not by name, so these four calls must stay in the
        ' same order as the columns after Numeracao in Campos. A Nothing argument is stored as an
        ' empty string.
        Comando.Parameters.AddWithValue("?", If(Codigo50, ""))
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando.Parameters.AddWithValue("?", If(Observacao50, ""))
        Comando.Parameters.AddWithValue("?", If(Apelido50, ""))
        ' ExecuteReader runs the INSERT here; the reader it returns is not read.
        Leitor = Comando.ExecuteReader()
        Ligacao.Close()
        Return True

    End Function

    ''' <summary>
    ''' Changes the designation, observation and nickname of the row whose CodigoModulo matches; the
    ''' code itself cannot be changed here. Returns True only when RecordsAffected is exactly 1. No
    ''' match gives 0 and False; a duplicated code gives 2 and also False, even though both rows
    ''' were updated.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal String_de_Conexao50 As String, ByVal CodigoDireito50 As String, ByVal Designacao50 As String, ByVal Observavao50 As String, ByVal Apelido50 As String) As Boolean
        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim Sql_Command As String = "UPDATE Tb00Modulos SET " & _
                                    " Designacao = ?, " & _
                                    "Observacao = ?, " & _
                                    "Apelido = ? " & _
                                    "WHERE CodigoModulo = ?"
        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' Parameter order follows the markers: the three SET values first, and the WHERE code
        ' last.
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Comando.Parameters.AddWithValue("?", If(Observavao50, ""))
        Comando.Parameters.AddWithValue("?", If(Apelido50, ""))
        Comando.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
        Leitor = Comando.ExecuteReader()
        Dim Linhas As Integer = Leitor.RecordsAffected()
        Ligacao.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Soft delete: Excluido becomes True and the row stays in the table.
    ''' BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO and BUSCAR_CODIGO_POR_DESIGNACAO1 do not filter on
    ''' Excluido, so they still find it, while the listing methods hide it.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String, ByVal CodigoProvincia50 As String) As Boolean
        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim Criterio As String

        Criterio = " WHERE CodigoModulo = ?"
        Dim Sql_Command As String = "UPDATE Tb00Modulos SET Excluido = True" & Criterio & ""

        Comando.CommandText = Sql_Command
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoProvincia50, ""))
        Leitor = Comando.ExecuteReader()
        Dim Linhas As Integer = Leitor.RecordsAffected()
        Ligacao.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Reads the codes of non-deleted modules sorted by Designacao, then loads each full object
    ''' through BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO. That call opens a second connection while
    ''' this reader is still open, so N rows cost N+1 connections and queries. When no rows match,
    ''' the list is empty.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of ModulosDoSoftware)

        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String

        Campos = "CodigoModulo, Designacao, Observacao"

        Dim Sql_SELECT As String = "SELECT " & Campos & " FROM Tb00Modulos where Excluido = False ORDER BY Designacao"

        Sql_SELECT = Sql_SELECT
        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader()
        Dim ListaDeModulos As New List(Of ModulosDoSoftware)

        Dim Indice_de_Leitura As Integer = 0
        Do While Leitor.Read()
            Dim m As New ModulosDoSoftware
            ' The instance created on the line above is discarded and replaced by the looked-up
            ' object.
            m = BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, Leitor(0)) ' Buscar toda a linha onde foi encontrado o código
            ListaDeModulos.Add(m)
        Loop
        Ligacao.Close()
        Return ListaDeModulos

    End Function

    ''' <summary>
    ''' Reads the first row whose CodigoModulo equals the argument, whether deleted or not. If
    ''' nothing matches, Read returns False and reading a column throws. A DBNull in any column also
    ''' throws when it is assigned to a String. The Finally block closes the connection in every
    ''' case.
    ''' </summary>
    Public Shared Function BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoDoreito50 As String) As ModulosDoSoftware

        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String

        Campos = "CodigoModulo, Designacao, Observacao, Apelido"

        Dim Sql_SELECT As String = "SELECT " & Campos & " FROM Tb00Modulos WHERE CodigoModulo = ?"

        Sql_SELECT = Sql_SELECT
        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoDoreito50, ""))
        Leitor = Comando.ExecuteReader()
        Try
            Leitor.Read()
            Dim p As New ModulosDoSoftware
            p.CodigoPais = Leitor(0)
            p.Designacao = Leitor(1)
            p.CodigoISO = Leitor(2)
            p.Apelido = Leitor(3)
            Return p
        Finally
            Ligacao.Close()
        End Try

    End Function

    ''' <summary>
    ''' Wraps the text in % wildcards for a contains match: "cont" becomes "%cont%". A Nothing
    ''' argument becomes "%%", which matches every non-null Designacao. There is no ORDER BY, so
    ''' results are not sorted as in LISTAR. Each hit is then loaded with the same per-code lookup.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, Designacao50 As String) As List(Of ModulosDoSoftware)
        Dim Ligacao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader
        Dim Campos As String

        Campos = "CodigoModulo"

        Dim Sql_SELECT As String = "SELECT " & Campos & " FROM Tb00Modulos where Excluido = False and Designacao like ? "

        Sql_SELECT = Sql_SELECT
        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", "%" & Designacao50 & "%")
        Leitor = Comando.ExecuteReader()
        Dim ListaDeModulos As New List(Of ModulosDoSoftware)

        Dim Indice_de_Leitura As Integer = 0
        Do While Leitor.Read()
            Dim m As New ModulosDoSoftware

            m = BUSCAR_UM_PAIS_POR_CODIGO_OU_CODIGO_ISO(String_de_Conexao50, Leitor(0)) ' Buscar toda a linha onde foi encontrado o código

            ListaDeModulos.Add(m)

        Loop

        Ligacao.Close()

        Return ListaDeModulos

    End Function

    ''' <summary>
    ''' Matches Designacao exactly and ignores Excluido. With duplicate designations, the first row
    ''' the reader returns wins. With no match, reading the column throws after Read returns False.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO1(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String

        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim Sql_SELECT As String = "SELECT CodigoModulo FROM Tb00Modulos WHERE Designacao = ?"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        Leitor = Comando.ExecuteReader()
        Try
            Leitor.Read()
            Dim s As String = Leitor(0)
            Return s
        Finally
            Ligacao.Close()
        End Try

    End Function

    ''' <summary>
    ''' Does the reverse lookup, from code to designation, and behaves the same way when there is no
    ''' match.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoDireito50 As String) As String

        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim Sql_SELECT As String = "SELECT Designacao FROM Tb00Modulos WHERE CodigoModulo = ?"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoDireito50, ""))
        Leitor = Comando.ExecuteReader()
        Try
            Leitor.Read()
            Dim s As String = Leitor(0)
            Return s
        Finally
            Ligacao.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the CodigoModulo of every non-deleted row, in no defined order. GetString throws if
    ''' a value is DBNull.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)
        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Sql_SELECT As String = "SELECT CodigoModulo FROM Tb00Modulos where Excluido = False"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao

        Dim Leitor As OleDb.OleDbDataReader = Comando.ExecuteReader()

        Dim Lista_Codigos As New List(Of String)
        Do While Leitor.Read()

            Lista_Codigos.Add(Leitor.GetString(0))

        Loop
        Ligacao.Close()

        Return Lista_Codigos

    End Function

    ''' <summary>
    ''' Clears the ComboBox first, so repeated calls do not pile up items. Concatenating False
    ''' produces the text "False", which gives the same Excluido filter used by the other lists.
    ''' Items are the raw column values, in database order.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(String_de_Conexao50 As String, comboDesignacao50 As ComboBox)
        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Leitor As OleDb.OleDbDataReader

        Dim QUERY As String = "SELECT Designacao FROM Tb00Modulos WHERE Excluido = " & False & ""

        Comando.CommandText = QUERY
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitor = Comando.ExecuteReader()

        comboDesignacao50.Items.Clear()

        Do While (Leitor.Read() = True)

            comboDesignacao50.Items.Add(Leitor(0))

        Loop
        Ligacao.Close()
    End Sub

    ''' <summary>
    ''' Same filter as LISTAR_TODOS_CODIGOS_ISO but returns Designacao values, unsorted, and throws
    ''' on a DBNull.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(ByVal String_de_Conexao50 As String) As List(Of String)

        Dim Ligacao As New OleDb.OleDbConnection

        Dim Comando As New OleDb.OleDbCommand

        Ligacao.ConnectionString = String_de_Conexao50

        Ligacao.Open()

        Dim Sql_SELECT As String = "SELECT Designacao FROM Tb00Modulos where Excluido = False"

        Comando.CommandText = Sql_SELECT
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao

        Dim Leitor As OleDb.OleDbDataReader = Comando.ExecuteReader()

        Dim Lista_Nomes As New List(Of String)
        Do While Leitor.Read()

            Lista_Nomes.Add(Leitor.GetString(0))

        Loop
        Ligacao.Close()

        Return Lista_Nomes

    End Function

#End Region

End Class
