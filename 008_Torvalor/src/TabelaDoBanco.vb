Public Class TabelaDoBanco
    ''' <summary>
    ''' Adds one column with ALTER TABLE and returns True, or returns True at once if the schema
    ''' already lists that column. Any exception, including an open or DDL failure, is shown in an
    ''' error box and turns into False. Because the error is shown here, callers only need the
    ''' Boolean.
    ''' </summary>
    Public Shared Function ADICIONAR_UM_ATRIBUTO_NA_TABELA_SIMPLES1(StConecao50 As String, Tabela50 As String, Atributo50 As String, Tipo50 As String, LetraTipo50 As String) As Boolean
        Try

            Using cnx As New OleDb.OleDbConnection(StConecao50)
                cnx.Open()

                ' The restriction array is catalog, schema, table, column, and Nothing leaves a
                ' slot unrestricted. Any row means a column with this name exists in a table named
                ' Tabela50 in any catalog or schema.
                Dim tabelas As DataTable = cnx.GetSchema("Columns", New String() {Nothing, Nothing, Tabela50, Atributo50})

                ' Verifica se o atributo já existe
                If tabelas.Rows.Count > 0 Then
                    Return True ' Não precisa criar se já existe
                End If
                ' Tipo50 is pasted after the name exactly as given, so it must be type text the
                ' provider accepts. For example, Produtos, Preco and DOUBLE give "ALTER TABLE
                ' Produtos ADD Preco DOUBLE;".
                Dim StTexto As String = Atributo50 & " " & Tipo50
                Dim Str25 As String = "ALTER TABLE " & Tabela50 & " ADD " & StTexto & ";"

                Using cmd As New OleDb.OleDbCommand(Str25, cnx)
                    cmd.ExecuteNonQuery()
                End Using

                cnx.Close()
                Return True
            End Using

        Catch ex As Exception
            MessageBox.Show("Erro ao adicionar o atributo: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates the table only when the Tables schema has no TABLE entry with this name, and returns
    ''' True without changes if it already exists. It builds the column list from
    ''' ListaDeAtributos50, runs CREATE TABLE, and then adds the foreign key when one is named.
    ''' </summary>
    Public Shared Function CRIAR_UMA_TABELA(StConecao50 As String, Tabela50 As String, ListaDeAtributos50 As List(Of ColunaBD), ChaveEstrangeira50 As String, TabelaMae50 As String) As Boolean
        Try
            Using cnx As New OleDb.OleDbConnection(StConecao50)
                cnx.Open()

                ' Verifica se a tabela já existe
                Dim tabelas As DataTable = cnx.GetSchema("Tables", New String() {Nothing, Nothing, Tabela50, "TABLE"})
                If tabelas.Rows.Count > 0 Then
                    Return True ' Não precisa criar se já existe
                End If

                ' Cria a tabela
                Dim Str75 As String = ""
                Dim Indice1 As Integer = 0
                For Each Coluna1 As ColunaBD In ListaDeAtributos50
                    Dim StTexto As String
                    Dim StVirgula As String
                    Dim StChave As String
                    Indice1 += 1
                    ' A comma follows every column but the last. For example, three columns give
                    ' "A x,B y,C z". An empty list gives "CREATE TABLE T ();".
                    StVirgula = If(Indice1 = ListaDeAtributos50.Count, "", ",")
                    ' The PRIMARY KEY marker is attached to each column whose Chaveprimaria flag
                    ' is set, right after its type text.
                    StChave = If(Coluna1.Chaveprimaria, " PRIMARY KEY", "")
                    StTexto = (Coluna1.Nome & " " & Coluna1.Tipo & StChave)
                    Str75 &= (StTexto & StVirgula)
                Next
                Dim Str25 As String = "CREATE TABLE " & Tabela50 & " " & "(" & Str75 & ");"

                Using cmd As New OleDb.OleDbCommand(Str25, cnx)
                    cmd.ExecuteNonQuery()
                End Using

                ' ChaveEstrangeira50 is read with Length, so Nothing throws here. The Catch then
                ' reports a creation error and returns False, although CREATE TABLE has already
                ' run.
                If ChaveEstrangeira50.Length > 0 Then
                    Dim BoolResp As Boolean
                    ' The helper opens its own second connection while cnx is still open. It does
                    ' not catch errors, so a failed constraint lands in this method's Catch and
                    ' returns False even though the table now exists.
                    BoolResp = ADICIONAR_INTEGRIDADE_REFERENCIAL(StConecao50, Tabela50, ChaveEstrangeira50, TabelaMae50)
                    If Not BoolResp Then MessageBox.Show("Falha ao tentar criar a relação entre tabelas.", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                cnx.Close()
                Return True

            End Using

        Catch ex As Exception
            MessageBox.Show("Erro ao criar a tabela: " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The constraint is named Ligacao_ followed by the child table and the key column, and the key
    ''' column must have the same name in both tables. Errors are not caught here, so they reach the caller.
    ''' </summary>
    Public Shared Function ADICIONAR_INTEGRIDADE_REFERENCIAL(StConecao50 As String, Tabela50 As String, ChaveEstrangeira50 As String, TabelaMae50 As String) As Boolean

        Using cnx As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cnx.ConnectionString = StConecao50
        cnx.Open()
        ' With Itens, CodigoPedido and Pedidos this builds "alter TABLE Itens add CONSTRAINT
        ' Ligacao_Itens_CodigoPedido FOREIGN KEY (CodigoPedido) REFERENCES Pedidos(CodigoPedido)",
        ' and the cascade clause is appended next.
        Dim Texto As String = "alter TABLE " & Tabela50 &
                          " add CONSTRAINT Ligacao_" & Tabela50 & "_" & ChaveEstrangeira50 & " FOREIGN KEY (" & ChaveEstrangeira50 &
                          ") REFERENCES " & TabelaMae50 & "(" & ChaveEstrangeira50 & ")"
        ' With cascading, changing or deleting a key in the mother table updates or removes the
        ' matching rows in the child table.
        Dim Texto1 As String = " ON UPDATE CASCADE ON DELETE CASCADE"
        Dim TextoTotal = Texto & Texto1
        Dim reader As OleDb.OleDbDataReader
        cmd.CommandText = TextoTotal
        cmd.CommandType = CommandType.Text
        cmd.Connection = cnx
        reader = cmd.ExecuteReader()
        cnx.Close()
        End Using
        Return True

    End Function
    ''' <summary>
    ''' Adds the column, then writes ValorPadrao50 into it. The fill runs whether or not the add
    ''' succeeded, but the message reports the add failure first. Exceptions thrown by
    ''' ACTUALIZAR_UM_ATRIBUTO reach the caller, because nothing here catches them.
    ''' </summary>
    Public Shared Function ADICIONAR_UM_ATRIBUTO_NA_TABELA_E_PREENCHER(StConecao50 As String, Tabela50 As String, Atributo50 As String, Tipo50 As String, LetraTipo50 As String, ValorPadrao50 As String) As Boolean

        Dim BoolADICIONAR As Boolean = ADICIONAR_UM_ATRIBUTO_NA_TABELA_SIMPLES1(StConecao50, Tabela50, Atributo50, Tipo50, LetraTipo50)
        Dim Boolactualizar As Boolean = ACTUALIZAR_UM_ATRIBUTO(StConecao50, Tabela50, Atributo50, LetraTipo50, ValorPadrao50)

        Dim ResultadoBool As Boolean = False

        If BoolADICIONAR Then
            If Boolactualizar Then
                ResultadoBool = True
            Else
                ResultadoBool = False
                MessageBox.Show("Não foi possível preencher a coluna adicionada!")
            End If
        Else
            ResultadoBool = False
            MessageBox.Show("Não foi possível adicionar o registo!")
        End If

        Return ResultadoBool

    End Function
    ''' <summary>
    ''' Sets the column to one value in every row, because the UPDATE has no WHERE clause. Whenever
    ''' no exception occurs, the result is True, and any failure propagates to the caller.
    ''' </summary>
    Public Shared Function ACTUALIZAR_UM_ATRIBUTO(StConecao50 As String, Tabela50 As String, Atributo50 As String, Letra_Tipo_S_D_I_B50 As String, ValorPadrao50 As String) As Boolean

        Using cnx As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cnx.ConnectionString = StConecao50
        cnx.Open()

        Dim ListaAtributos As String = ("Codigo, Designacao")
        Dim StTexto As String
        ' UCase makes the type letter case-insensitive, so "d" matches the "D" branch.
        Select Case UCase(Letra_Tipo_S_D_I_B50)
            Case "S", "M"
                StTexto = ("UPDATE " & Tabela50 & " SET " & Atributo50 & " = ?")
                ' OLE DB binds placeholders by position, so this single parameter fills the single
                ' ? whatever its name. A Nothing value is sent as an empty string.
                cmd.Parameters.AddWithValue("?", If(ValorPadrao50, ""))
            Case "D"
                StTexto = ("UPDATE " & Tabela50 & " SET " & Atributo50 & " = ?")
                cmd.Parameters.AddWithValue("?", If(ValorPadrao50, ""))
            Case "T"
                Dim DATA11 As DateTime = DateTime.Now
                ' The "T" branch ignores ValorPadrao50 and writes the current date and time.
                ' Concatenating DATA11 formats it with the current culture, and CDATE then parses
                ' that text.
                StTexto = ("UPDATE " & Tabela50 & " SET " & Atributo50 & " = CDATE('" & DATA11 & "')")
            Case "I"
                StTexto = ("UPDATE " & Tabela50 & " SET " & Atributo50 & " = ?")
                cmd.Parameters.AddWithValue("?", If(ValorPadrao50, ""))
            Case "B"
                StTexto = ("UPDATE " & Tabela50 & " SET " & Atributo50 & " = ?")
                cmd.Parameters.AddWithValue("?", If(ValorPadrao50, ""))
            Case Else
                StTexto = ("UPDATE " & Tabela50 & " SET " & Atributo50 & " = ?")
                cmd.Parameters.AddWithValue("?", If(ValorPadrao50, ""))
                ' After this message the update still runs with the value as written.
                MessageBox.Show("Informou um tipo de dados incorrecto:  " & UCase(Letra_Tipo_S_D_I_B50))
        End Select

        Dim Texto609 As String = StTexto
        Dim reader As OleDb.OleDbDataReader
        cmd.CommandText = Texto609
        cmd.CommandType = CommandType.Text
        cmd.Connection = cnx
        reader = cmd.ExecuteReader()
        Dim contador As Int32
        ' RecordsAffected holds the number of rows updated, but both return paths give True, so
        ' the count does not change the result.
        contador = reader.RecordsAffected

        cnx.Close()

        If contador >= 0 Then
            Return True
        End If

        Return True
        End Using
    End Function
    ''' <summary>
    ''' Runs the command text held in Texto3 on the local connection and counts the rows it returns.
    ''' The count is not returned, and the result is True whenever no exception occurs.
    ''' </summary>
    Public Shared Function ADICIONAR_TODAS_COLUNAS(StConecaoLOCAL50 As String, StConecaoREMOTA50 As String) As Boolean

        Dim cnx As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cnx.ConnectionString = StConecaoLOCAL50
        cnx.Open()

        Dim ListaDeAtributos As String = ("Codigo, Designacao")

        Dim Texto As String = ""

        Dim Texto3 As String = Texto
        Dim reader As OleDb.OleDbDataReader
        cmd.CommandText = Texto3
        cmd.CommandType = CommandType.Text
        cmd.Connection = cnx
        reader = cmd.ExecuteReader()

        Dim contador As Int32 = 0
        While reader.Read()
            contador += 1
        End While

        cnx.Close()
        Return True
    End Function
    ''' <summary>
    ''' Reads every row of AtributosADD with six columns and counts them. The count is not returned,
    ''' and the method returns True when no exception occurs.
    ''' </summary>
    Public Shared Function LISTAR_VARIAVEIS(StConecaoLocalDaRAIZ50 As String) As Boolean

        Dim cnx As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cnx.ConnectionString = StConecaoLocalDaRAIZ50
        cnx.Open()

        Dim SelectCampos As String = "CodigoAributo, NomeTabela, NomeAtributo, TipoDeDados,"
        ' No space is needed after the trailing comma, since SQL separates the column names by
        ' commas alone.
        SelectCampos += "CodigoTipoDeDados, VersaoDoAplicativo"

        Dim Condicao As String = ""
        ' Condicao is appended directly after the table name, so any filter placed there must
        ' begin with a space, for example " WHERE NomeTabela = 'X'".
        Dim Texto As String = " SELECT " & SelectCampos & " FROM AtributosADD" & Condicao & ""


        Dim StTexto As String = Texto
        Dim reader As OleDb.OleDbDataReader
        cmd.CommandText = StTexto
        cmd.CommandType = CommandType.Text
        cmd.Connection = cnx
        reader = cmd.ExecuteReader()

        Dim contador As Int32 = 0
        While reader.Read()
            contador += 1
        End While

        cnx.Close()
        Return True

    End Function
    Public Shared Function LISTAR_VARIAVEIS_ATRINUTO_INEXISTENTES(StConecaoLocalDaRAIZ50 As String, NomeTabela50 As String) As Boolean

    End Function
End Class
