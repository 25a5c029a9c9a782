Imports System.Data.OleDb

''' <summary>
''' Carries one user's data and groups shared methods; every method except ADICIONAR_USUARIO_PADRAO1
''' opens its own OleDb connection from the connection string it is given, runs one statement and
''' closes it, so the methods share no state and none needs a prior call. The "?" markers in their
''' SQL are bound in the order the parameters are added, not by name, so any change to a statement
''' must keep both sequences aligned.
''' </summary>
Public Class Utilizador

    'Variaveis de objectos individuais
    Public Property CodigoUtilizador As String
    Public Property NomeCompleto As String
    Public Property PalavraPasse As String
    Public Property CodigoCategoria As String
    ''' <summary>
    ''' Filled from the Designacao column of Tb00TiposDeUtilizadores by the join in
    ''' BUSCAR_UM_UTILIZADOR, not from the user table itself.
    ''' </summary>
    Public Property NomeCategoria As String
    Public Property NomeDeUsuario As String
    ''' <summary>
    ''' Holds the Estado column; ESTE_USUARIO_NAO_ESTA_BLOQUEADO treats the value BLOQUEADO in any
    ''' letter case as blocked, and ADICIONAR writes "Normal" for new users.
    ''' </summary>
    Public Property Estado As String
    ''' <summary>
    ''' Read from NextUpDateDate; ESTE_USUARIO_TEM_SENHA_ACTUALIZADA treats the password as current
    ''' only while this moment lies strictly in the future.
    ''' </summary>
    Public Property ProximaActualizacao As Date
    Public Property UltimoLogin As Date
    Public Property UltimaActualizacao As Date
    ''' <summary>
    ''' Read from the TentativasRestantes column, which ADICIONAR seeds with the literal 4.
    ''' </summary>
    Public Property NumeroDeTentativas As Integer
    Public Property Genero As String
    Public Property Email As String
    Public Property Telefone As String
    Public Property CaminhoFotoUtilizador As String
    Public Property NomeApelido As String
    Public Property NomeTitulo As String


    'Lista de objectos

    '1. verificar se a senha é a mesma da BD no login
    Public Shared Function ESTA_SENHA_EH_MESMO_DELE(StCon50 As String, NomeUsuario50 As String,
                                                    Senha50 As String) As Boolean

        ' Checks credentials by counting rows whose name and password both match; unlike
        ' ESTE_USUARIO_EXISTE it does not filter on Excluido, so a soft-deleted user still counts.
        ' A Nothing argument is sent as an empty string.
        Dim SQL50 As String
        Dim RESULTADO50 As Integer
        Dim WKPrincipal2 As New OleDb.OleDbConnection
        Dim objCommand2 As New OleDb.OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Dim Filtro As String = " WHERE NomeDeUsuario = ? and PalavraPasse = ?"
        SQL50 = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Senha50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        ' COUNT always yields one row, so Read succeeds even when nothing matches; the value is
        ' then 0 and the method returns False.
        objReader.Read()

        RESULTADO50 = objReader(0)
        WKPrincipal2.Close()

        Return RESULTADO50 > 0
    End Function


    '2. actualizar senha
    Public Shared Function ACTUALIZA_SENHA(StCon50 As String, NomeDeUsuario50 As String,
                                           Senha50 As String) As Boolean

        ' Overwrites only the PalavraPasse column of the row with the given user name.
        Dim SQL50, Valor50 As String
        Dim RecordsAffect50 As Int32

        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Valor50 = "PalavraPasse = ?"
        Dim Filtro As String = " WHERE NomeDeUsuario = ?"

        SQL50 = "UPDATE Tb00Utilizadores SET " + Valor50 + "" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        ' The password is added before the user name because the SET placeholder precedes the
        ' WHERE one.
        objCommand2.Parameters.AddWithValue("?", If(Senha50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeDeUsuario50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        ' ExecuteReader is used for an UPDATE; RecordsAffected still reports the number of changed
        ' rows once the statement has run.
        RecordsAffect50 = objReader.RecordsAffected

        WKPrincipal2.Close()

        ' Only exactly one changed row counts as success: zero rows (unknown user) and more than
        ' one (a user name shared by several rows) both return False, though in the second case
        ' the rows were still changed.
        If RecordsAffect50 = 1 Then

            Return True
        End If

        Return False

    End Function

    '3. Buscar um utilizador, dado o seu UserName
    Public Shared Function BUSCAR_UM_UTILIZADOR(StCon50 As String, NomeUtiliz50 As String) As Utilizador

        ' Loads one user joined to its category; PalavraPasse, CodigoUtilizador and
        ' UltimaActualizacao are not selected and stay at their defaults. The Using block disposes
        ' the connection on every exit, including the early Return Nothing.
        Using WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        Dim Position50, Filtro50, Tabelas50, SqlLinha50 As String


        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Position50 = "D.CodigoTipoUtilizador, D.NomeDeUsuario, D.NomeCompleto, D.Genero, D.Estado, D.LastLoginDate, D.TentativasRestantes, D.NextUpDateDate, D.EmailDoUsuario, D.TelefoneDoUsuario, D.Apelido, D.Titulo, D.CaminhoDaFoto, M.Designacao"

        Tabelas50 = "Tb00Utilizadores as D, Tb00TiposDeUtilizadores as M"

        ' The join is an inner join written in WHERE, so a user whose CodigoTipoUtilizador has no
        ' row in Tb00TiposDeUtilizadores is not found and Nothing is returned; Excluido is not
        ' checked, so soft-deleted users are returned.
        Filtro50 = " WHERE D.CodigoTipoUtilizador = M.CodigoTipoUtilizador and D.NomeDeUsuario = ?"

        SqlLinha50 = "SELECT " + Position50 + " FROM " + Tabelas50 + "" + Filtro50 + ""


        SqlLinha50 = SqlLinha50

        objCommand2.CommandText = SqlLinha50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        ' No matching row gives Nothing instead of an exception, so callers must test for it.
        If Not objReader.Read() Then Return Nothing

        Dim utili50 As New Utilizador

        ' Columns are read by ordinal, so these indices must follow the select list above (0 is
        ' CodigoTipoUtilizador, 13 is M.Designacao); a DBNull in any of them makes the implicit
        ' conversion throw InvalidCastException.
        utili50.CodigoCategoria = objReader(0)
        utili50.NomeDeUsuario = objReader(1)
        utili50.NomeCompleto = objReader(2)
        utili50.Genero = objReader(3)
        utili50.Estado = objReader(4)
        utili50.UltimoLogin = objReader(5)
        utili50.NumeroDeTentativas = objReader(6)
        utili50.ProximaActualizacao = objReader(7)
        utili50.Email = objReader(8)
        utili50.Telefone = objReader(9)
        utili50.NomeApelido = objReader(10)
        utili50.NomeTitulo = objReader(11)
        utili50.CaminhoFotoUtilizador = objReader(12)
        utili50.NomeCategoria = objReader(13)

        WKPrincipal2.Close()

        Return utili50
        End Using
    End Function

    '4. Listar todos utilizadores
    Public Shared Function LISTAR_TODOS_UTILIZADORES(StCon50 As String) As List(Of Utilizador)

        ' Builds the full user list in two steps: it reads the names of non-deleted users, then
        ' calls BUSCAR_UM_UTILIZADOR per name, which opens a second connection while this reader
        ' is still open.
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        Dim Position50, SqlLinha50 As String

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Position50 = "NomeDeUsuario"

        SqlLinha50 = "SELECT " + Position50 + " FROM Tb00Utilizadores WHERE Excluido= False"

        SqlLinha50 = SqlLinha50

        objCommand2.CommandText = SqlLinha50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2

        Dim dr As OleDbDataReader = objCommand2.ExecuteReader

        Dim Lista As New List(Of Utilizador)

        Dim Count As Integer = 0
        Do While dr.Read

            Dim Item50 As New Utilizador

            ' BUSCAR_UM_UTILIZADOR returns Nothing for a user without a matching category, and
            ' that Nothing is added to the list as is, so consumers may see Nothing entries.
            Item50 = BUSCAR_UM_UTILIZADOR(StCon50, dr(0))

            Lista.Add(Item50)

        Loop

        WKPrincipal2.Close()

        Return Lista

    End Function

    '4. Adicionar utilizador
    Public Shared Function ADICIONAR(StCon50 As String, IdCat50 As String, NomeUtiliz50 As String,
                                     Senha50 As String, NomeCompleto50 As String, Genero50 As String,
                                     Email50 As String, Telefone50 As String, Apelido50 As String, Titulo50 As String) As Boolean


        ' Creates a user row, then its UsuariosAdjunto row, then its privileges, in that order;
        ' the returned value reflects only the privilege step, as neither insert reports a result
        ' of its own.
        Dim Filtro50 As String = "Vazio"

        Dim SQL50, Position50, Valores50, Pergunta50, Resposta50, Valores250, Valores350 As String


        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()


        ' Now is captured once, so LastLoginDate and NextUpDateDate get the same instant; since
        ' ESTE_USUARIO_TEM_SENHA_ACTUALIZADA requires NextUpDateDate to be later than Now, a new
        ' user reads as needing a password change from the first check onward.
        Dim DataDeHoje50 As Date = Now
        Dim Numero50 As Integer = 4
        ' This value goes into the Estado column; the Conectado column receives the literal False
        ' that precedes it in Valores250.
        Dim Conectado As String = "Normal"

        ' Fifteen columns in three groups of five, matched one to one by Valores50, Valores250 and
        ' Valores350 below.
        Position50 = "CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero,"

        Position50 += "Conectado, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate,"

        Position50 += "EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto"

        Valores50 = "?, ?, ?, ?, ?,"
        ' These five values are inlined, not parameters; the dates become text in the current
        ' culture's date format, so the database must parse that format for the insert to succeed.
        Valores250 = "False, '" & Conectado & "', '" & DataDeHoje50 & "', " & Numero50 & ", '" & DataDeHoje50 & "',"
        ' Four placeholders for e-mail, telephone, apelido and titulo, then the text held in
        ' Filtro50 as the CaminhoDaFoto value.
        Valores350 = "?, ?, ?, ?, '" + Filtro50 + "'"

        Pergunta50 = Valores50 + Valores250 + Valores350

        SQL50 = "INSERT INTO Tb00Utilizadores (" + Position50 + ") VALUES (" + Pergunta50 + ")"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        ' Nine parameters: five for the first group of placeholders, then four for the last group,
        ' in column order.
        objCommand2.Parameters.AddWithValue("?", If(IdCat50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Senha50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeCompleto50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Genero50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Email50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Telefone50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Apelido50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Titulo50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        WKPrincipal2.Close()

        ' Called after the user connection is closed; its return value is ignored.
        ADICIONAR_USUARIO_ADJUNTO(StCon50, NomeUtiliz50)

        ' The overall result is whatever the privilege copy for the user's category returns.
        Dim OperacaoBemSucedida50 As Boolean = DireitosDaCategoria.ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR(StCon50,
                                                                                                     IdCat50,
                                                                                                     NomeUtiliz50)

        Return OperacaoBemSucedida50

    End Function


    '4.1. inserir o username na tabela de usuarios adjunto para referencia
    Public Shared Function ADICIONAR_USUARIO_ADJUNTO(StCon50 As String, NomeUtiliz50 As String) As Boolean

        ' Inserts one UsuariosAdjunto row with the same user name in all three columns; it returns
        ' True whenever the insert completes without an exception.
        Dim SQL50, Position50, Valores50, Pergunta50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Position50 = "Username, UsernameAdujunto, CodigoFuncionario"
        Valores50 = "?, ?, ?"

        Pergunta50 = Valores50

        SQL50 = "INSERT INTO UsuariosAdjunto (" + Position50 + ") VALUES (" + Pergunta50 + ")"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        WKPrincipal2.Close()


        Return True


    End Function


    '5. Inserir o padrao
    Public Shared Function ADICIONAR_USUARIO_PADRAO1(StCon50 As String) As Boolean

        'Se ainda nâo existir o administrador, cria, se nâo, retorna falso (o padrâo jâ existe)
        Dim JA_TEM50 As Boolean = JA_EXISTE_USUARIO_ADMIN(StCon50)
        ' Seeds a default admin only when no row named admin exists, deleted or not, since
        ' JA_EXISTE_USUARIO_ADMIN ignores Excluido; True means creation was attempted, not that it
        ' succeeded, because the failure branches only show a message.
        If JA_TEM50 = False Then

            'Admin
            Dim NomeComplet50, Username50, Senha50, Email50, SexoDoUsuario50, TipoDeUsuario50, CodigoHomemMulher50 As String
            Dim NomeDaCategoria50 As String
            Dim PESQUISAR_SE_EXISTE50 As Boolean
            Dim Numero50 As String
            Dim Ultimo50 As Boolean

            ''Dados particulares do usuáio ADMIN criado por defeito
            NomeComplet50 = "Administrador"
            Username50 = "admin"
            Senha50 = "admin"
            Email50 = "admin@empresa.example"
            TipoDeUsuario50 = "Nenhum"
            Numero50 = "000000000"
            SexoDoUsuario50 = "M"
            CodigoHomemMulher50 = "00"
            NomeDaCategoria50 = "Super Administrador"


            ' The category code "00" is tried first; if no category has it, a new category is
            ' added and the code it returns replaces "00", and if that add yields no code an error
            ' is shown and the user is still created with "00".
            PESQUISAR_SE_EXISTE50 = TipoDeUtilizador.EXISTE_UMA_CATEGORIA_COM_ESTE_CODIGO(StCon50, CodigoHomemMulher50)

            If PESQUISAR_SE_EXISTE50 = False Then

                Dim NumeroParaSugerir As String = TipoDeUtilizador.ADICIONAR(StCon50, NomeDaCategoria50)
                If NumeroParaSugerir.Length > 0 Then
                    CodigoHomemMulher50 = NumeroParaSugerir
                Else
                    MessageBox.Show("" + "Não foi possível registar a categoria de usuário padrão!", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            ' Arguments go by position: the telephone slot gets Numero50 and the apelido slot gets
            ' the full name; the password admin and the telephone 000000000 are exactly what
            ' O_ADMIN_JA_ACTUALIZOU_SEUS_DADOS_INICIAIS later looks for.
            Ultimo50 = Utilizador.ADICIONAR(StCon50, CodigoHomemMulher50, Username50, Senha50, NomeComplet50, SexoDoUsuario50, Email50, Numero50, NomeComplet50, TipoDeUsuario50)

            If Ultimo50 Then
                ' Runs only when ADICIONAR reported success; the result of
                ' DireitosDoUsuario.ADICIONAR_TODOS is not checked.
                DireitosDoUsuario.ADICIONAR_TODOS(StCon50, Username50)

            Else
                MessageBox.Show("" + "Não foi possível registar o usuário padrão", "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Return True

        Else

            Return False

        End If

    End Function

    '8. Actualizar
    Public Shared Function ACTUALIZA(StCon50 As String, NomeCompleto50 As String, IdCat50 As String,
                                     NomeUtiliz50 As String, Genero50 As String,
                                     Email50 As String, Telefone50 As String, Apelido50 As String,
                                     Titulo50 As String) As Boolean


        ' Updates the category and profile fields but never the password; the row is found by
        ' NomeDeUsuario, which itself is not changed.
        Dim SQL50, Valor50 As String
        Dim RecordsAffect50 As Int32

        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Valor50 = "CodigoTipoUtilizador = ?, NomeCompleto = ?, Genero = ?, EmailDoUsuario = ?, " +
                  "TelefoneDoUsuario = ?, Apelido = ?, Titulo = ?"


        Dim Filtro As String = " WHERE NomeDeUsuario = ?"

        SQL50 = "UPDATE Tb00Utilizadores SET " + Valor50 + "" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        ' The category code is bound first even though the signature lists the full name first,
        ' because its placeholder comes first in Valor50; the user name goes last for the WHERE.
        objCommand2.Parameters.AddWithValue("?", If(IdCat50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeCompleto50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Genero50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Email50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Telefone50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Apelido50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Titulo50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        RecordsAffect50 = objReader.RecordsAffected

        WKPrincipal2.Close()

        ' Same exactly-one-row rule as ACTUALIZA_SENHA.
        If RecordsAffect50 = 1 Then

            Return True
        End If


        Return False

    End Function


    '9. Actualizar
    Public Shared Function ACTUALIZA_NOME_E_GENERO(StCon50 As String, NomeCompleto50 As String,
                                     NomeUtiliz50 As String, Senha50 As String, Genero50 As String,
                                     Email50 As String, Telefone50 As String, Apelido50 As String,
                                     Titulo50 As String) As Boolean


        ' Sets the full name, the password and the contact fields by user name, leaving
        ' CodigoTipoUtilizador unchanged; the password is bound second to match its placeholder.
        Dim SQL50, Valor50 As String
        Dim RecordsAffect50 As Int32

        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand
        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Valor50 = "NomeCompleto = ?, PalavraPasse = ?, Genero = ?, EmailDoUsuario = ?, " +
                  "TelefoneDoUsuario = ?, Apelido = ?, Titulo = ?"

        Dim Filtro As String = " WHERE NomeDeUsuario = ?"

        SQL50 = "UPDATE Tb00Utilizadores SET " + Valor50 + "" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeCompleto50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Senha50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Genero50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Email50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Telefone50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Apelido50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Titulo50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeUtiliz50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        RecordsAffect50 = objReader.RecordsAffected

        WKPrincipal2.Close()

        ' True only when exactly one row changed.
        If RecordsAffect50 = 1 Then

            Return True
        End If


        Return False

    End Function


    '10. Excluir
    Public Shared Function EXCLUIR(String_de_Conexao50 As String, Username50 As String) As Boolean

        ' Soft delete: the row stays and only Excluido becomes True, which hides the user from
        ' LISTAR_TODOS_UTILIZADORES, LISTAR_TODOS_USERNAME, LISTAR_TODOS_NOMES and
        ' ESTE_USUARIO_EXISTE, while lookups by name such as BUSCAR_UM_UTILIZADOR still find it.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = String_de_Conexao50
        WKPrincipal2.Open()

        Dim Filtro50 As String = " WHERE NomeDeUsuario = ?"
        SQL50 = "UPDATE Tb00Utilizadores SET Excluido = True" + Filtro50 + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(Username50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        Dim RecordsAfect50 As Integer
        RecordsAfect50 = objReader.RecordsAffected
        WKPrincipal2.Close()

        ' An unknown name returns False, as does a name shared by several rows.
        If RecordsAfect50 = 1 Then

            Return True
        End If


        Return False

    End Function


    '11. Listar todos username
    Public Shared Function LISTAR_TODOS_USERNAME(String_de_Conexao50 As String) As List(Of String)

        ' Returns the user names of non-deleted users in whatever order the provider yields, as
        ' there is no ORDER BY; GetString throws if a name is DBNull.
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = String_de_Conexao50
        WKPrincipal2.Open()

        objCommand2.CommandText = "SELECT NomeDeUsuario FROM Tb00Utilizadores where Excluido = False"
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        Dim Usernames As New List(Of String)

        Do While objReader.Read
            Usernames.Add(objReader.GetString(0))
        Loop

        WKPrincipal2.Close()

        Return Usernames
    End Function


    '11.1 Listar todos nomes
    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String) As List(Of String)

        ' Same shape as LISTAR_TODOS_USERNAME but for full names, so a full name shared by two
        ' users appears twice.
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = String_de_Conexao50
        WKPrincipal2.Open()

        objCommand2.CommandText = "SELECT NomeCompleto FROM Tb00Utilizadores where Excluido = False"
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        Dim Usernames As New List(Of String)

        Do While objReader.Read
            Usernames.Add(objReader.GetString(0))
        Loop

        WKPrincipal2.Close()

        Return Usernames
    End Function

    '11.2. Buscar o Nome Completo dado o Username
    Public Shared Function BUSCAR_NOME_COMPLETO_POR_USERNAME(StCon50 As String, NomeUsuario50 As String) As String
        ' Reads the full name of one user, deleted or not; the result of Read is ignored, so an
        ' unknown user name makes the column read throw instead of returning a value.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        SQL50 = "SELECT NomeCompleto FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        objReader.Read()

        Dim Resultado50 As String = objReader(0)
        WKPrincipal2.Close()

        Return Resultado50

    End Function


    '11.3. Buscar o username dado o nome completo
    Public Shared Function BUSCAR_USERNAME_NOME_POR_COMPLETO(StCon50 As String, NomeCompleto50 As String) As String
        ' Reverse lookup by full name, deleted users included; when several users share the name
        ' only the first row returned is used, and an unknown name makes the column read throw.
        ' EXISTE_UM_USUARIO_COM_ESTE_NOME_ALEM_DESTE can detect such shared names.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        SQL50 = "SELECT NomeDeUsuario FROM Tb00Utilizadores WHERE NomeCompleto = ?"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeCompleto50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        objReader.Read()

        Dim Resultado50 As String = objReader(0)
        WKPrincipal2.Close()

        Return Resultado50

    End Function


    '12. Verficar se o Username e a password batem certo
    Public Shared Function ESTE_USUARIO_EXISTE(StCon50 As String, NomeUsuario50 As String, Senha50 As String) As Boolean

        ' Same count as ESTA_SENHA_EH_MESMO_DELE plus Excluido = False, so a soft-deleted user
        ' fails this check even with the right password.
        Dim SQL50 As String
        Dim RESULTADO50 As Integer
        Dim WKPrincipal2 As New OleDb.OleDbConnection
        Dim objCommand2 As New OleDb.OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Dim Filtro As String = " WHERE NomeDeUsuario = ? and PalavraPasse = ? and Excluido = False"
        SQL50 = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))
        objCommand2.Parameters.AddWithValue("?", If(Senha50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        objReader.Read()

        RESULTADO50 = objReader(0)
        WKPrincipal2.Close()

        Return RESULTADO50 > 0
    End Function

    '13.Pesquisar se ja existe o usuario admin
    Public Shared Function JA_EXISTE_USUARIO_ADMIN(StCon50 As String) As Boolean

        ' The name admin is inlined in the filter; deleted rows are counted too, so a soft-deleted
        ' admin still prevents re-seeding in ADICIONAR_USUARIO_PADRAO1.
        Dim SQL50 As String
        Dim RESULTADO50 As Integer
        Dim WKPrincipal2 As New OleDb.OleDbConnection
        Dim objCommand2 As New OleDb.OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Dim Filtro As String = " WHERE NomeDeUsuario = 'admin'"
        SQL50 = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        objReader.Read()

        RESULTADO50 = objReader(0)
        WKPrincipal2.Close()

        Return RESULTADO50 > 0
    End Function

    '11. Existe outro utilizador com o mesmo NomeCompleto50
    Public Shared Function EXISTE_UM_USUARIO_COM_ESTE_NOME_ALEM_DESTE(StCon50 As String, Username50 As String, NomeCompleto50 As String) As Boolean

        ' Counts other rows that already use a full name, excluding the user's own row; for
        ' example, checking user u1 against a name held only by u1 gives 0 and False, while a name
        ' also held by u2 gives 1 and True. Deleted users are included.
        Dim SQL50 As String
        Dim RESULTADO50 As Integer
        Dim WKPrincipal2 As New OleDb.OleDbConnection
        Dim objCommand2 As New OleDb.OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Dim Filtro As String = " WHERE NomeDeUsuario <> ? and NomeCompleto = ?"
        SQL50 = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(Username50, ""))
        objCommand2.Parameters.AddWithValue("?", If(NomeCompleto50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        objReader.Read()

        RESULTADO50 = objReader(0)
        WKPrincipal2.Close()

        Return RESULTADO50 > 0
    End Function

    '15.Pesquisar-se o admin ja actualizou seus dados iniciais
    Public Shared Function O_ADMIN_JA_ACTUALIZOU_SEUS_DADOS_INICIAIS(StCon50 As String) As Boolean

        ' Matches the row only while the admin still has all three seeded values written by
        ' ADICIONAR_USUARIO_PADRAO1.
        Dim SQL50 As String
        Dim RESULTADO50 As Integer
        Dim WKPrincipal2 As New OleDb.OleDbConnection
        Dim objCommand2 As New OleDb.OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Dim Filtro As String = " WHERE NomeDeUsuario = 'admin' and PalavraPasse = 'admin' and TelefoneDoUsuario = '000000000'"
        SQL50 = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        objReader.Read()

        RESULTADO50 = objReader(0)
        WKPrincipal2.Close()

        ' Inverted: a count of 0 means the admin changed the password or telephone, or no such row
        ' exists, and yields True; the untouched seed row gives 1 and False.
        Return RESULTADO50 <= 0
    End Function

    '16.listar data ultimo login
    Public Shared Function BUSCAR_DATA_ULTIMO_LOGIN(StCon50 As String, NomeUsuario50 As String) As Date

        ' Returns LastLoginDate for one user; an unknown user name or a DBNull date makes the read
        ' throw.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        SQL50 = "SELECT LastLoginDate FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        objReader.Read()

        Dim Resultado50 As Date = objReader(0)
        WKPrincipal2.Close()

        Return Resultado50

    End Function

    '17.listar data proxima actuali
    Public Shared Function BUSCAR_DATA_PROXIMA_ACTUALIZACAO(StCon50 As String, NomeUsuario50 As String) As Date

        ' Same as BUSCAR_DATA_ULTIMO_LOGIN but reads NextUpDateDate.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        SQL50 = "SELECT NextUpDateDate FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        objReader.Read()

        Dim Resultado50 As Date = objReader(0)
        WKPrincipal2.Close()

        Return Resultado50

    End Function

    '18. Verificar se nao esta na hora de actualizar senha
    Public Shared Function ESTE_USUARIO_TEM_SENHA_ACTUALIZADA(StCon50 As String, NomeUsuario50 As String) As Boolean

        ' Same query as BUSCAR_DATA_PROXIMA_ACTUALIZACAO, with the date then compared against the
        ' current time.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        SQL50 = "SELECT NextUpDateDate FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        objReader.Read()

        Dim ProxUp50 As Date = objReader(0)

        ' Strictly later: if NextUpDateDate is a given day at 10:00, a check at 09:59 that day
        ' gives True and one at 10:00 gives False; ADICIONAR sets it to the creation instant, so a
        ' new user gets False.
        Dim Resultado50 As Boolean = ProxUp50 > Now
        WKPrincipal2.Close()

        Return Resultado50

    End Function

    '19 Verificar se este usuario ja nao esta usando esta senha
    Public Shared Function ESTE_USUARIO_TEM_ESTA_SENHA(StCon50 As String, NomeUsuario50 As String, sENHA50 As String) As Boolean

        ' Same test as ESTA_SENHA_EH_MESMO_DELE except the count must be exactly 1: two rows with
        ' the same name and password give False here but True there.
        Dim SQL50 As String
        Dim RESULTADO50 As Integer
        Dim WKPrincipal2 As New OleDb.OleDbConnection
        Dim objCommand2 As New OleDb.OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        Dim Filtro As String = " WHERE NomeDeUsuario = ? and PalavraPasse = ?"
        SQL50 = "SELECT count(PalavraPasse) from Tb00Utilizadores" + Filtro + ""

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))
        objCommand2.Parameters.AddWithValue("?", If(sENHA50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader

        objReader.Read()

        RESULTADO50 = objReader(0)
        WKPrincipal2.Close()

        Return RESULTADO50 = 1
    End Function


    '20. Verificar se o usuario está bloqueado
    Public Shared Function ESTE_USUARIO_NAO_ESTA_BLOQUEADO(StCon50 As String, NomeUsuario50 As String) As Boolean

        ' Reads Estado for one user, deleted or not; an unknown user name makes the read throw.
        Dim SQL50 As String
        Dim WKPrincipal2 As New OleDbConnection
        Dim objCommand2 As New OleDbCommand

        WKPrincipal2.ConnectionString = StCon50
        WKPrincipal2.Open()

        SQL50 = "SELECT Estado FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        objCommand2.CommandText = SQL50
        objCommand2.CommandType = CommandType.Text
        objCommand2.Connection = WKPrincipal2
        objCommand2.Parameters.AddWithValue("?", If(NomeUsuario50, ""))

        Dim objReader As OleDbDataReader = objCommand2.ExecuteReader
        objReader.Read()

        Dim Resultado50 As String = objReader(0)
        ' UCase makes the test case-insensitive, so Bloqueado and bloqueado both mean blocked,
        ' while Normal or any other text means not blocked.
        Dim Resultado2 As Boolean = UCase(Resultado50) <> "BLOQUEADO"

        WKPrincipal2.Close()

        Return Resultado2
    End Function


End Class
