' Maps rows of the Tb00Direitos table to Direitos objects and provides static methods to add,
' update, soft-delete, look up and list rights. Each method opens its own OleDb connection from
' the connection string the caller passes in. Deleting a right only sets Excluido to True. All
' list methods return only rows where Excluido is False, while the single-row lookups do not
' filter on it. LISTAR, LISTAR_POR_NOME and LISTAR_POR_MODULO first read the matching
' CodigoDireito values and then load each full right through
' BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO, which joins Tb00Modulos. Query parameters are positional
' ? marks, so they must be added in the order they appear in the text.
Imports System.Data.OleDb
Imports Bunifu
Imports BunifuAnimatorNS

Public Class Direitos


    Property CodigoDireito As String
    Property Designacao As String
    Property Observacao As String
    Property CodigoModulo As String
    ''' <summary>
    ''' NomeModulo is not a column of Tb00Direitos. The lookups fill it with the Designacao of the
    ''' Tb00Modulos row whose CodigoModulo matches the right's.
    ''' </summary>
    Property NomeModulo As String
    Property Apelido As String

    Public Shared Function ADICIONAR1(ByVal String_de_Conexao50 As String, ByVal IdDireito50 As String, ByVal CodigoModulo50 As String, ByVal Designacao50 As String, Observacao50 As String, ByVal Apelido50 As String) As Boolean

        ' The value for Numeracao comes from Buscas.BUSCAR_NOVA_NUMERACAO for the Tb00Direitos
        ' table. It is requested before this method opens its own connection.
        Dim I As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_Conexao50, "Tb00Direitos", "Numeracao")


        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader


        Dim Cp As String
        Cp = ("Numeracao, CodigoDireito, Designacao, Observacao, CodigoModulo, Apelido, Excluido")
        Dim Vl As String
        ' Numeracao and Excluido are written straight into the SQL text. With I = 12, Vl becomes
        ' "12, ?, ?, ?, ?, ?, False", because concatenating the Boolean False produces the word
        ' False, which Access SQL reads as a Boolean. Every new right therefore starts as not
        ' excluded.
        Vl = I & ", ?, ?, ?, ?, ?, " & False & ""
        Dim SqlString As String
        SqlString = "INSERT INTO Tb00Direitos (" & Cp & ") VALUES (" & Vl & ")"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        ' The five parameters follow the column order in Cp, not the order of this method's
        ' arguments, because OleDb matches ? marks by position. CodigoModulo50 comes before
        ' Designacao50 in the signature but is bound fourth here.
        Cmd.Parameters.AddWithValue("@CodigoDireito", If(IdDireito50, ""))
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd.Parameters.AddWithValue("@Observacao", If(Observacao50, ""))
        Cmd.Parameters.AddWithValue("@CodigoModulo", If(CodigoModulo50, ""))
        Cmd.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        Try
        Dr = Cmd.ExecuteReader()
        Finally
        Cx.Close()
        End Try
        ' Returns True whenever the insert does not throw. Any failure is raised to the caller
        ' after the Finally has closed the connection.
        Return True

    End Function


    ''' <summary>
    ''' Rewrites the four editable fields of the right identified by CodigoDireito50; the code
    ''' itself is never changed. Returns True only when exactly one row was updated, so an unknown
    ''' code gives False and writes nothing.
    ''' </summary>
    Public Shared Function ACTUALIZA(ByVal String_de_Conexao50 As String, ByVal CodigoModulo50 As String, ByVal CodigoDireito50 As String, ByVal Designacao50 As String, Observavao50 As String, ByVal Apelido50 As String) As Boolean

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim SqlString As String
        SqlString = "UPDATE Tb00Direitos SET  Designacao = ?, Observacao = ?, CodigoModulo = ?, Apelido = ? WHERE CodigoDireito = ?"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Cmd.Parameters.AddWithValue("@Observacao", If(Observavao50, ""))
        Cmd.Parameters.AddWithValue("@CodigoModulo", If(CodigoModulo50, ""))
        Cmd.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        ' This parameter is added last because its ? sits in the WHERE clause, after the four
        ' placeholders in SET.
        Cmd.Parameters.AddWithValue("@CodigoDireito", If(CodigoDireito50, ""))
        Dr = Cmd.ExecuteReader()
        Dim RecordsAffected As Integer
        RecordsAffected = Dr.RecordsAffected
        Cx.Close()
        If RecordsAffected = 1 Then
            Return True
        Else
            Return False
        End If


    End Function


    ''' <summary>
    ''' Soft delete: marks the right whose CodigoDireito equals CodigoProvincia50 as Excluido. The
    ''' list methods stop returning it, but the row remains and the single-row lookups can still
    ''' find it. Returns True only when exactly one row changed.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal String_de_Conexao50 As String, ByVal CodigoProvincia50 As String) As Boolean

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Filtro As String
        Filtro = " WHERE CodigoDireito = ?"
        Dim SqlString As String
        SqlString = "UPDATE Tb00Direitos SET Excluido = True" & Filtro & ""
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@CodigoDireito", If(CodigoProvincia50, ""))
        Dr = Cmd.ExecuteReader()
        Dim RecordsAffected As Integer
        RecordsAffected = Dr.RecordsAffected
        Cx.Close()
        If RecordsAffected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns every non-excluded right, sorted by Designacao. Only the first selected column is
    ''' used. Each code is passed to BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO, which opens a second
    ''' connection for that row while this reader stays open, so listing N rights opens N + 1
    ''' connections.
    ''' </summary>
    Public Shared Function LISTAR(ByVal String_de_Conexao50 As String) As List(Of Direitos)

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Campos As String
        Campos = "CodigoDireito, Designacao, Observacao"
        Dim SqlString As String
        SqlString = "SELECT " & Campos & " FROM Tb00Direitos where Excluido = False ORDER BY Designacao"
        SqlString = SqlString
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader()
        Dim NovoObjecto As Direitos
        Dim Lista As List(Of Direitos) = New List(Of Direitos)
        Dim I As Integer = 0
        Try
        While Dr.Read()
            Lista.Add(BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(String_de_Conexao50, Dr(0)))
            NovoObjecto = New Direitos
        End While
        Finally
        Cx.Close()
        End Try
        Return Lista

    End Function
    ''' <summary>
    ''' Loads one right by CodigoDireito through an inner join with Tb00Modulos, which also fills
    ''' NomeModulo. If nothing matches, which includes a right whose CodigoModulo has no module row,
    ''' Read finds no row and reading Dr(0) throws. A Null field throws when it is assigned to a
    ''' String property. In every case the Finally closes the connection.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(ByVal String_de_Conexao50 As String, ByVal CodigoDoreito50 As String) As Direitos

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Campos As String
        Campos = "D.CodigoDireito, D.Designacao, D.Observacao, D.CodigoModulo, D.Apelido, M.Designacao"
        Dim Tabela As String
        Tabela = "Tb00Direitos as D, Tb00Modulos as M"
        Dim Filtro As String
        Filtro = " WHERE D.CodigoModulo = M.CodigoModulo and CodigoDireito = ?"
        Dim SqlString As String
        SqlString = "SELECT " & Campos & " FROM " & Tabela & Filtro & ""
        SqlString = SqlString
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@CodigoDireito", If(CodigoDoreito50, ""))
        Try
        Dr = Cmd.ExecuteReader()
        Dr.Read()
        Dim ObjectoDireito As Direitos
        ObjectoDireito = New Direitos
        ObjectoDireito.CodigoDireito = Dr(0)
        ObjectoDireito.Designacao = Dr(1)
        ObjectoDireito.Observacao = Dr(2)
        ObjectoDireito.CodigoModulo = Dr(3)
        ObjectoDireito.Apelido = Dr(4)
        ObjectoDireito.NomeModulo = Dr(5)
        Return ObjectoDireito
        Finally
        Cx.Close()
        End Try

    End Function

    ''' <summary>
    ''' Works like the lookup by code but matches D.Designacao exactly. When designations are
    ''' duplicated, it uses the first row the reader returns. Excluded rights are matched as well.
    ''' </summary>
    Public Shared Function BUSCAR_UM_DIREIRO_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Nome50 As String) As Direitos

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Campos As String
        Campos = "D.CodigoDireito, D.Designacao, D.Observacao, D.CodigoModulo, D.Apelido, M.Designacao"
        Dim Tabela As String
        Tabela = "Tb00Direitos as D, Tb00Modulos as M"
        Dim Filtro As String
        Filtro = " WHERE D.CodigoModulo = M.CodigoModulo and D.Designacao = ?"
        Dim SqlString As String
        SqlString = "SELECT " & Campos & " FROM " & Tabela & Filtro & ""
        SqlString = SqlString
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        Try
        Dr = Cmd.ExecuteReader()
        Dr.Read()
        Dim ObjectoDireito As Direitos
        ObjectoDireito = New Direitos
        ObjectoDireito.CodigoDireito = Dr(0)
        ObjectoDireito.Designacao = Dr(1)
        ObjectoDireito.Observacao = Dr(2)
        ObjectoDireito.CodigoModulo = Dr(3)
        ObjectoDireito.Apelido = Dr(4)
        ObjectoDireito.NomeModulo = Dr(5)
        Return ObjectoDireito
        Finally
        Cx.Close()
        End Try

    End Function
    ''' <summary>
    ''' Substring search on Designacao among non-excluded rights. The input Venda becomes the
    ''' pattern %Venda%, and Nothing or an empty string becomes %%, which matches every row. The
    ''' query has no ORDER BY, so the order of the results is not fixed.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As List(Of Direitos)

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Campos As String
        Campos = "CodigoDireito"
        Dim SqlString As String
        SqlString = "SELECT " & Campos & " FROM Tb00Direitos where Excluido = False and Designacao like ? "
        SqlString = SqlString
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")
        Dr = Cmd.ExecuteReader()
        Dim NovoObjecto As Direitos
        Dim Lista As List(Of Direitos) = New List(Of Direitos)
        Dim I As Integer = 0
        Try
        While Dr.Read()
            Lista.Add(BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(String_de_Conexao50, Dr(0)))
            NovoObjecto = New Direitos
        End While
        Finally
        Cx.Close()
        End Try
        Return Lista

    End Function
    Public Shared Function LISTAR_POR_MODULO(ByVal String_de_Conexao50 As String, ByVal CodigoModulo50 As String) As List(Of Direitos)

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Campos As String
        Campos = "CodigoDireito"
        Dim Filtro As String
        Filtro = " where Excluido = False and CodigoModulo = ?"
        If UCase(CodigoModulo50) = "TODOS" Then
            Filtro = " where Excluido = False"
        Else
            ' The parameter is added only in the branch whose filter contains a ?, so the number
            ' of parameters always equals the number of placeholders.
            Cmd.Parameters.AddWithValue("@CodigoModulo", If(CodigoModulo50, ""))
        End If
        Dim SqlString As String
        SqlString = "SELECT " & Campos & " FROM Tb00Direitos" & Filtro & ""
        SqlString = SqlString
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader()
        Dim NovoObjecto As Direitos
        Dim Lista As List(Of Direitos) = New List(Of Direitos)
        Dim I As Integer = 0
        Try
        While Dr.Read()
            Lista.Add(BUSCAR_UM_DIREITO_POR_CODIGO_OU_CODIGO(String_de_Conexao50, Dr(0)))
            NovoObjecto = New Direitos
        End While
        Finally
        Cx.Close()
        End Try
        Return Lista

    End Function


    ''' <summary>
    ''' Returns the code for an exact Designacao, excluded rows included. It throws when nothing
    ''' matches, because Dr(0) is then read without a current row.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_DESIGNACAO(ByVal String_de_Conexao50 As String, ByVal Designacao50 As String) As String

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim SqlString As String
        SqlString = "SELECT CodigoDireito FROM Tb00Direitos WHERE Designacao = ?"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Try
        Dr = Cmd.ExecuteReader
        Dr.Read()
        Dim CodigoDireito As String
        CodigoDireito = Dr(0)
        Return CodigoDireito
        Finally
        Cx.Close()
        End Try
    End Function
    ''' <summary>
    ''' The reverse of BUSCAR_CODIGO_POR_DESIGNACAO: returns the Designacao for an exact
    ''' CodigoDireito. It throws in the same way when no row matches.
    ''' </summary>
    Public Shared Function BUSCAR_DESIGNACAO_POR_CODIGO_OU_ISO(ByVal String_de_Conexao50 As String, ByVal CodigoDireito50 As String) As String

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim SqlString As String
        SqlString = "SELECT Designacao FROM Tb00Direitos WHERE CodigoDireito = ?"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Cmd.Parameters.AddWithValue("@CodigoDireito", If(CodigoDireito50, ""))
        Try
        Dr = Cmd.ExecuteReader
        Dr.Read()
        Dim Designacao As String
        Designacao = Dr(0)
        Return Designacao
        Finally
        Cx.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the codes of all non-excluded rights in the order the reader gives them. GetString
    ''' throws if any CodigoDireito is Null.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_CODIGOS_ISO(ByVal String_de_Conexao50 As String) As List(Of String)

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim SqlString As String
        SqlString = "SELECT CodigoDireito FROM Tb00Direitos where Excluido = False"
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Dim Lista As List(Of String) = New List(Of String)
        While Dr.Read()
            Lista.Add(Dr.GetString(0))
        End While
        Cx.Close()
        Return Lista

    End Function
    ''' <summary>
    ''' Replaces the ComboBox items with the designations of the non-excluded rights, unsorted. The
    ''' items are cleared only after ExecuteReader has run, so if the query throws, the old items
    ''' stay in the box.
    ''' </summary>
    Public Shared Sub LISTAR_NO_COMBO_BOX(ByVal String_de_Conexao50 As String, ByVal comboDesignacao50 As ComboBox)

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim SqlString As String
        ' Concatenating False with a string yields the text False, so the query reads WHERE
        ' Excluido = False.
        SqlString = "SELECT Designacao FROM Tb00Direitos WHERE Excluido = " & False & ""
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader()
        comboDesignacao50.Items.Clear()
        While Dr.Read()
            comboDesignacao50.Items.Add(Dr(0))
        End While
        Cx.Close()

    End Sub

    Public Shared Function LISTAR_TODOS_NOMES(ByVal String_de_Conexao50 As String, ByVal CodigoModulo50 As String) As List(Of String)

        Dim Cx As OleDbConnection = New OleDbConnection
        Dim Cmd As OleDbCommand = New OleDbCommand
        Cx.ConnectionString = String_de_Conexao50
        Cx.Open()
        Dim Dr As OleDbDataReader
        Dim Order As String
        Order = " ORDER BY Designacao"
        Dim Filtro As String
        Filtro = " where Excluido = False"
        If UCase(CodigoModulo50) <> "TODOS" Then
            Filtro = " where Excluido = False AND CodigoModulo = ?"
            Cmd.Parameters.AddWithValue("@CodigoModulo", If(CodigoModulo50, ""))
        End If
        Dim SqlString As String
        SqlString = "SELECT Designacao FROM Tb00Direitos" & Filtro & Order & ""
        Cmd.CommandText = SqlString
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cx
        Dr = Cmd.ExecuteReader()

        Dim Lista As List(Of String) = New List(Of String)
        While Dr.Read()
            Lista.Add(Dr.GetString(0))

        End While

        Cx.Close()
        Return Lista
    End Function

End Class
