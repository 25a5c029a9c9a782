Imports System.Data.OleDb
''' <summary>
''' Holds one user's data, with properties that mirror the Tb00Utilizadores columns, and provides
''' the shared data-access methods for that table. Each method opens its own OleDb connection from
''' the connection string passed in, runs one positional-parameter command, reads at most one scalar
''' or row set, and closes the connection. Because no connection is shared between calls, methods
''' can call one another freely, as LISTAR_TODOS_UTILIZADORES and ADICIONAR do.
''' </summary>
Public Class Utilizador
#Region "Propriedades"
    Public Property CodigoUtilizador As String
    Public Property NomeCompleto As String
    ''' <summary>
    ''' BUSCAR_UM_UTILIZADOR does not select the password column, so an instance it loads keeps this
    ''' at Nothing.
    ''' </summary>
    Public Property PalavraPasse As String
    Public Property CodigoCategoria As String
    Public Property NomeCategoria As String
    Public Property NomeDeUsuario As String
    Public Property Estado As String
    ''' <summary>
    ''' Loaded from NextUpDateDate. ESTE_USUARIO_TEM_SENHA_ACTUALIZADA treats the password as
    ''' current only while this date is later than Now.
    ''' </summary>
    Public Property ProximaActualizacao As Date
    Public Property UltimoLogin As Date
    Public Property UltimaActualizacao As Date
    ''' <summary>
    ''' Loaded from TentativasRestantes. ADICIONAR starts every new user at 4.
    ''' </summary>
    Public Property NumeroDeTentativas As Integer
    Public Property Genero As String
    Public Property Email As String
    Public Property Telefone As String
    Public Property CaminhoFotoUtilizador As String
    Public Property NomeApelido As String
    Public Property NomeTitulo As String
#End Region

#Region "Metodos"
    ''' <summary>
    ''' Returns True when at least one row has both this username and this password. Unlike
    ''' ESTE_USUARIO_EXISTE, it does not filter on Excluido, so a soft-deleted user still matches.
    ''' </summary>
    Public Shared Function ESTA_SENHA_EH_MESMO_DELE(StCon50 As String, NomeUsuario50 As String, Senha50 As String) As Boolean
        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condicao = " WHERE NomeDeUsuario = ? and PalavraPasse = ?"
        Sql = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Condicao & ""
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        ' OleDb binds '?' placeholders by position, not by the names given here. Parameters must
        ' be added in the same order as the '?' marks appear. Null arguments become an empty
        ' string so that no parameter is given Nothing.
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(Senha50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        ' COUNT always yields exactly one row, so the single Read() always succeeds. The count is
        ' converted to Integer before it is compared.
        Dim Retorno As Integer = Reader(0)
        Conecta.Close()
        Return Retorno > 0
        End Using
    End Function


    ''' <summary>
    ''' Sets the password for one username. It returns True only when exactly one row changed: an
    ''' unknown username gives 0 rows and False, and two rows sharing the username would give 2 and
    ''' also False.
    ''' </summary>
    Public Shared Function ACTUALIZA_SENHA(StCon50 As String, NomeDeUsuario50 As String, Senha50 As String) As Boolean
        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Campos = "PalavraPasse = ?"
        Dim Condicao = " WHERE NomeDeUsuario = ?"

        Sql = "UPDATE Tb00Utilizadores SET " & Campos & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        ' The password is added first because its '?' sits in the SET clause, which comes before
        ' the WHERE placeholder.
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(Senha50, ""))
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeDeUsuario50, ""))
        ' ExecuteReader runs the UPDATE. RecordsAffected then reports how many rows it changed.
        Reader = Cmd.ExecuteReader
        Dim RecodesAffected = Reader.RecordsAffected
        Conecta.Close()

        If RecodesAffected = 1 Then
            Return True
        Else
            Return False
        End If
        End Using
    End Function

    ''' <summary>
    ''' Loads one user, joined to Tb00TiposDeUtilizadores to get the category name. It returns
    ''' Nothing when no row matches, either because the username is unknown or because its
    ''' CodigoTipoUtilizador has no matching type row. Soft-deleted users are still returned.
    ''' </summary>
    Public Shared Function BUSCAR_UM_UTILIZADOR(StCon50 As String, NomeUtiliz50 As String) As Utilizador

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50

        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Campos = "D.CodigoTipoUtilizador, D.NomeDeUsuario, D.NomeCompleto, " &
                     "D.Genero, D.Estado, D.LastLoginDate, D.TentativasRestantes, D.NextUpDateDate, " &
                     "D.EmailDoUsuario, D.TelefoneDoUsuario, D.Apelido, D.Titulo, " &
                     "D.CaminhoDaFoto, M.Designacao"
        ' The join is written as a comma list with the key equality in WHERE. A user whose
        ' category code has no type row is dropped rather than returned with an empty category.
        Dim Tabelas = "Tb00Utilizadores as D, Tb00TiposDeUtilizadores as M"
        Dim Condicao = " WHERE D.CodigoTipoUtilizador = M.CodigoTipoUtilizador and D.NomeDeUsuario = ?"
        Sql = "SELECT " & Campos & " FROM " & Tabelas & Condicao & ""
        Sql = Sql

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUtiliz50, ""))
        Reader = Cmd.ExecuteReader
        ' Returning from inside the Using block still disposes the connection.
        If Not Reader.Read() Then Return Nothing

        Dim Retorno As New Utilizador
        ' Ordinals 0 to 7, 12 and 13 follow the column order in Campos, so reordering Campos
        ' silently changes which property each column fills. These columns are assigned without a
        ' DBNull check and must hold values: a DBNull cannot convert to String, Date or Integer.
        Retorno.CodigoCategoria = Reader(0)
        Retorno.NomeDeUsuario = Reader(1)
        Retorno.NomeCompleto = Reader(2)
        Retorno.Genero = Reader(3)
        Retorno.Estado = Reader(4)
        Retorno.UltimoLogin = Reader(5)
        Retorno.NumeroDeTentativas = Reader(6)
        Retorno.ProximaActualizacao = Reader(7)
        ' Only these four optional columns are read by name with fallbacks. A null email or phone
        ' gets a placeholder value, and the phone placeholder is the same nine zeros that
        ' ADICIONAR_USUARIO_PADRAO1 seeds and O_ADMIN_JA_ACTUALIZOU_SEUS_DADOS_INICIAIS tests for.
        Retorno.Email = If(IsDBNull(Reader("EmailDoUsuario")), "utilizador@exemplo.example", Reader("EmailDoUsuario").ToString())
        Retorno.Telefone = If(IsDBNull(Reader("TelefoneDoUsuario")), "000000000", Reader("TelefoneDoUsuario").ToString())
        ' A missing nickname falls back to the full name. This works only because NomeCompleto was
        ' already assigned from ordinal 2 above.
        Retorno.NomeApelido = If(IsDBNull(Reader("Apelido")), Retorno.NomeCompleto, Reader("Apelido").ToString())
        Retorno.NomeTitulo = If(IsDBNull(Reader("Titulo")), "Nenhum", Reader("Titulo").ToString())

        ' ADICIONAR always stores "Vazio" here, so rows created by it never leave this column
        ' null.
        Retorno.CaminhoFotoUtilizador = Reader(12)
        Retorno.NomeCategoria = Reader(13)
        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' Reads the usernames of users not soft-deleted, then loads each full record through
    ''' BUSCAR_UM_UTILIZADOR. Each lookup opens a second connection while this reader is still open,
    ''' so n users cost n + 1 queries. An entry is Nothing when the join in BUSCAR_UM_UTILIZADOR
    ''' finds no category.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_UTILIZADORES(StCon50 As String) As List(Of Utilizador)

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50

        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Campos = "NomeDeUsuario"
        Sql = "SELECT " & Campos & " FROM Tb00Utilizadores WHERE Excluido= False"
        Sql = Sql

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Reader = Cmd.ExecuteReader

        Dim Retorno As New List(Of Utilizador)
        Dim Colector As Integer = 0


        While Reader.Read()
            Dim NomeUsuario As New Utilizador
            ' The username column value is converted to String when it is passed as the lookup
            ' argument.
            NomeUsuario = Utilizador.BUSCAR_UM_UTILIZADOR(StCon50, Reader(0))
            Retorno.Add(NomeUsuario)
        End While


        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' Creates a user in three steps: insert the Tb00Utilizadores row, insert the matching
    ''' UsuariosAdjunto row, then copy the category's privileges to the user. Only the privilege
    ''' step's result is returned, and the first two steps report problems only by throwing.
    ''' </summary>
    Public Shared Function ADICIONAR(StCon50 As String, IdCat50 As String, NomeUtiliz50 As String, Senha50 As String, NomeCompleto50 As String,
                                     Genero50 As String, Email50 As String, Telefone50 As String, Apelido50 As String, Titulo50 As String) As Boolean

        'IMPORTANTE: o caminho da foto vem por defeito como 'Vazio'
        Dim Caminho_Foto As String = "Vazio"

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50

        Conecta.Open()
        ' The same timestamp becomes both LastLoginDate and NextUpDateDate. A new user therefore
        ' has ESTE_USUARIO_TEM_SENHA_ACTUALIZADA return False as soon as that moment has passed.
        Dim Data_actual As Date = Now
        Dim numeroTentativas As Integer = 4
        ' "Normal" is not "BLOQUEADO", so ESTE_USUARIO_NAO_ESTA_BLOQUEADO reports a new user as
        ' not blocked.
        Dim Estado_Usuario = "Normal"
        Dim Reader As OleDbDataReader
        Dim CamposBase = "CodigoTipoUtilizador, NomeDeUsuario, PalavraPasse, NomeCompleto, Genero,"
        Dim CamposEstado = "Conectado, Estado, LastLoginDate, TentativasRestantes, NextUpDateDate,"
        Dim CamposFoto = "EmailDoUsuario, TelefoneDoUsuario, Apelido, Titulo, CaminhoDaFoto"
        ' Each group ends with a comma so the three pieces join into one list of 15 columns. The
        ' value groups below must keep the same count and order.
        Dim Campos = CamposBase & CamposEstado & CamposFoto

        Dim ValoresBase = "?, ?, ?, ?, ?,"
        ' These state values are written into the SQL text, not bound as parameters. The date is
        ' turned into text by ordinary string conversion and placed in quotes, so only nine of the
        ' fifteen values are '?' placeholders.
        Dim ValoresEstado = "False, '" & Estado_Usuario & "', '" & Data_actual & "', " & numeroTentativas & ", '" & Data_actual & "',"
        Dim ValoresFoto = "?, ?, ?, ?, '" & Caminho_Foto & "'"
        Dim Valores = ValoresBase & ValoresEstado & ValoresFoto

        Dim Sql = "INSERT INTO Tb00Utilizadores (" & Campos & ") VALUES (" & Valores & ")"
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        ' The nine parameters follow the '?' order: five in ValoresBase, then four in ValoresFoto.
        ' The state values in between are literals and take no parameter.
        Cmd.Parameters.AddWithValue("@CodigoTipoUtilizador", If(IdCat50, ""))
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUtiliz50, ""))
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(Senha50, ""))
        Cmd.Parameters.AddWithValue("@NomeCompleto", If(NomeCompleto50, ""))
        Cmd.Parameters.AddWithValue("@Genero", If(Genero50, ""))
        Cmd.Parameters.AddWithValue("@EmailDoUsuario", If(Email50, ""))
        Cmd.Parameters.AddWithValue("@TelefoneDoUsuario", If(Telefone50, ""))
        Cmd.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        Cmd.Parameters.AddWithValue("@Titulo", If(Titulo50, ""))
        ' The INSERT runs here, and the connection is closed before the next two calls, each of
        ' which opens its own connection.
        Reader = Cmd.ExecuteReader
        Conecta.Close()

        'Abrir ligação e Criar o nome de usuário adjunto a este
        Utilizador.ADICIONAR_USUARIO_ADJUNTO(StCon50, NomeUtiliz50)

        'Adicionar privilégios a este utilizador recem criado
        Dim RESPOSTA22 = DireitosDaCategoria.ADICIONAR_TODOS_PRIVILEGIOS_DESTE_UTILIZADOR(StCon50, IdCat50, NomeUtiliz50)
        ' The caller's success flag comes only from the privilege copy.
        Return RESPOSTA22

        End Using
    End Function

    ''' <summary>
    ''' Inserts one UsuariosAdjunto row that uses the username for all three columns. It returns
    ''' True whenever the insert does not throw.
    ''' </summary>
    Public Shared Function ADICIONAR_USUARIO_ADJUNTO(StCon50 As String, NomeUtiliz50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50

        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim CamposBase = "Username, UsernameAdujunto, CodigoFuncionario"
        Dim Campos = CamposBase

        Dim ValoresBase = "?, ?, ?"
        Dim Valores = ValoresBase
        Dim Sql As String

        Sql = "INSERT INTO UsuariosAdjunto (" & Campos & ") VALUES (" & Valores & ")"
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@Username", If(NomeUtiliz50, ""))
        Cmd.Parameters.AddWithValue("@UsernameAdujunto", If(NomeUtiliz50, ""))
        Cmd.Parameters.AddWithValue("@CodigoFuncionario", If(NomeUtiliz50, ""))
        Reader = Cmd.ExecuteReader
        Conecta.Close()

        Return True

        End Using
    End Function

    ''' <summary>
    ''' Seeds the default administrator when no row named 'admin' exists, creating the "00" category
    ''' first if needed so the user has a category code. It returns True when seeding was attempted,
    ''' even if a step failed, since failures are only shown in a message box. It returns False when
    ''' the admin already exists.
    ''' </summary>
    Public Shared Function ADICIONAR_USUARIO_PADRAO1(StCon50 As String) As Boolean
        'Primeira verificação - se o Usuario Administrador ja está registado, então acabou esta parte
        Dim USER_JA_REGISTADO = JA_EXISTE_USUARIO_ADMIN(StCon50)
        'Caso o administrador não existe , registar 
        If USER_JA_REGISTADO = False Then
            Dim Pri_Nome_Funcionario = "Administrador"
            Dim Nome_De_usuario = "admin"
            Dim Pass_do_Usuario = "admin"
            Dim Email_De_Usuario = "suporte@empresa.example"
            Dim Apelido = "Nenhum"
            Dim Telefone_Template = "000000000"
            Dim Genero As String = "M"
            'Verificação 2: Se o tipo de utilizador não existir, criar
            Dim Cod_Nivels As String = "00"
            Dim Nome_Categoria As String = "Super Administrador"
            'Se o nível não existir, adicionar
            Dim JA_EXISTE_CATEGORIA = TipoDeUtilizador.EXISTE_UMA_CATEGORIA_COM_ESTE_CODIGO(StCon50, Cod_Nivels)
            If JA_EXISTE_CATEGORIA = False Then 'Significa que não existe nenhuma categoria com este código inicial
                'Adicionar e verificar a sua resposta
                Dim ResultadoCatAdd As String = TipoDeUtilizador.ADICIONAR(StCon50, Nome_Categoria)

                'verificação 3: Se o tipo de utilizador inserido, já existir, se retornou valor num carácter para cima , então foi adicionado com sucesso! senão , deixar
                If ResultadoCatAdd.Length > 0 Then
                    Cod_Nivels = ResultadoCatAdd
                Else
                    'Mensagemm de erro pois é essencial que a categoria tenha este nome de Cod_Nivels =00 ao iniciar a aplicação, pois será uma referência da base de dados!
                    Dim MsgErro As String = "Não foi possível registar a categoria de usuário padrão!"
                    MessageBox.Show(MsgErro, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            ' Arguments are positional: "Administrador" goes to both NomeCompleto50 and Apelido50,
            ' and the variable named Apelido ("Nenhum") goes to Titulo50. The stored row therefore
            ' has nickname "Administrador" and title "Nenhum".
            Dim RESPOSTA03 As Boolean = Utilizador.ADICIONAR(StCon50, Cod_Nivels, Nome_De_usuario, Pass_do_Usuario, Pri_Nome_Funcionario, Genero, Email_De_Usuario, Telefone_Template, Pri_Nome_Funcionario, Apelido)
            If RESPOSTA03 = True Then

            Else
                'Mensagem de erro pois é essencial que o usuário padrão exista ao iniciar a aplicação
                Dim MsgErro = "Não foi possível registar o usuário padrão"
                MessageBox.Show(MsgErro, "Notificação", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' True is returned whether or not the insert above succeeded.
            Return True
        Else 'Caso o admin já esteja registado
            Return False
        End If
    End Function

    ''' <summary>
    ''' Updates category, full name, gender, email, phone, nickname and title for one username,
    ''' leaving the password untouched. There are eight parameters: seven in SET order, then the
    ''' WHERE username. It returns True only when exactly one row changed.
    ''' </summary>
    Public Shared Function ACTUALIZA(StCon50 As String, NomeCompleto50 As String, IdCat50 As String, NomeUtiliz50 As String, Genero50 As String, Email50 As String, Telefone50 As String, Apelido50 As String, Titulo50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Campos = "CodigoTipoUtilizador = ?, NomeCompleto = ?, Genero = ?" &
                     ", EmailDoUsuario = ?, TelefoneDoUsuario = ?, Apelido = ?, Titulo = ?"
        Dim Condicao = " WHERE NomeDeUsuario = ?"

        Sql = "UPDATE Tb00Utilizadores SET " & Campos & Condicao & ""
        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@CodigoTipoUtilizador", If(IdCat50, ""))
        Cmd.Parameters.AddWithValue("@NomeCompleto", If(NomeCompleto50, ""))
        Cmd.Parameters.AddWithValue("@Genero", If(Genero50, ""))
        Cmd.Parameters.AddWithValue("@EmailDoUsuario", If(Email50, ""))
        Cmd.Parameters.AddWithValue("@TelefoneDoUsuario", If(Telefone50, ""))
        Cmd.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        Cmd.Parameters.AddWithValue("@Titulo", If(Titulo50, ""))
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUtiliz50, ""))
        Reader = Cmd.ExecuteReader
        Dim RecodesAffected = Reader.RecordsAffected
        Conecta.Close()

        If RecodesAffected = 1 Then
            Return True
        Else
            Return False
        End If
        End Using
    End Function

    ''' <summary>
    ''' Updates full name, password, gender, email, phone, nickname and title, but not the category.
    ''' The password is bound second because it is the second '?' in Campos. It returns True only
    ''' for exactly one changed row.
    ''' </summary>
    Public Shared Function ACTUALIZA_NOME_E_GENERO(StCon50 As String, NomeCompleto50 As String, NomeUtiliz50 As String, Senha50 As String, Genero50 As String, Email50 As String, Telefone50 As String, Apelido50 As String, Titulo50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Campos = "NomeCompleto = ?, PalavraPasse = ?, Genero = ?, EmailDoUsuario = ?, TelefoneDoUsuario = ?, Apelido = ?, Titulo = ?"
        Dim Condicao = " WHERE NomeDeUsuario = ?"

        Sql = "UPDATE Tb00Utilizadores SET " & Campos & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeCompleto", If(NomeCompleto50, ""))
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(Senha50, ""))
        Cmd.Parameters.AddWithValue("@Genero", If(Genero50, ""))
        Cmd.Parameters.AddWithValue("@EmailDoUsuario", If(Email50, ""))
        Cmd.Parameters.AddWithValue("@TelefoneDoUsuario", If(Telefone50, ""))
        Cmd.Parameters.AddWithValue("@Apelido", If(Apelido50, ""))
        Cmd.Parameters.AddWithValue("@Titulo", If(Titulo50, ""))
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUtiliz50, ""))
        Reader = Cmd.ExecuteReader
        Dim RecodesAffected = Reader.RecordsAffected
        Conecta.Close()

        If RecodesAffected = 1 Then
            Return True
        Else
            Return False
        End If

        End Using
    End Function

    ''' <summary>
    ''' Soft-deletes a user by setting Excluido to True, so the row stays in the table. The listing
    ''' methods and ESTE_USUARIO_EXISTE skip it, while BUSCAR_UM_UTILIZADOR,
    ''' ESTA_SENHA_EH_MESMO_DELE and JA_EXISTE_USUARIO_ADMIN still see it.
    ''' </summary>
    Public Shared Function EXCLUIR(String_de_Conexao50 As String, Username50 As String) As Boolean

        Dim StCon As String = String_de_Conexao50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = String_de_Conexao50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condição As String = " WHERE NomeDeUsuario = ?"

        Sql = "UPDATE Tb00Utilizadores SET Excluido = True" & Condição & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(Username50, ""))

        Reader = Cmd.ExecuteReader
        Dim LinhasAfectadas As Integer = Reader.RecordsAffected      'Dá -1 quando a sentença SQL for do tipo SELECT ou diferente de DQL
        Conecta.Close()

        If LinhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
        End Using
    End Function


    ''' <summary>
    ''' Returns the usernames of users that are not soft-deleted. GetString throws on a null value,
    ''' and without ORDER BY the row order is whatever the provider returns.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_USERNAME(String_de_Conexao50 As String) As List(Of String)

        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = String_de_Conexao50
        Conecta.Open()

        Cmd.CommandText = "SELECT NomeDeUsuario FROM Tb00Utilizadores where Excluido = False"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta

        Dim Leitor As OleDbDataReader = Cmd.ExecuteReader
        Dim Retorno As New List(Of String)

        While Leitor.Read
            Retorno.Add(Leitor.GetString(0))
        End While

        Conecta.Close()
        Return Retorno
        End Using
    End Function


    ''' <summary>
    ''' Returns full names of users that are not soft-deleted. With no ORDER BY, callers should not
    ''' assume index i matches index i of LISTAR_TODOS_USERNAME.
    ''' </summary>
    Public Shared Function LISTAR_TODOS_NOMES(String_de_Conexao50 As String) As List(Of String)

        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = String_de_Conexao50
        Conecta.Open()

        Cmd.CommandText = "SELECT NomeCompleto FROM Tb00Utilizadores where Excluido = False"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta

        Dim Leitor As OleDbDataReader = Cmd.ExecuteReader
        Dim Retorno As New List(Of String)

        While Leitor.Read
            Retorno.Add(Leitor.GetString(0))
        End While

        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' Returns the full name from the first matching row. If the username is unknown, Read()
    ''' returns False and the Reader(0) access throws instead of returning a value.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_COMPLETO_POR_USERNAME(StCon50 As String, NomeUsuario50 As String) As String

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim Sql = "SELECT NomeCompleto FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As String = Reader(0)
        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' Reverse lookup by full name that takes the first matching row. When several users share a
    ''' name, which username comes back is not defined. EXISTE_UM_USUARIO_COM_ESTE_NOME_ALEM_DESTE
    ''' can check for such duplicates.
    ''' </summary>
    Public Shared Function BUSCAR_USERNAME_NOME_POR_COMPLETO(StCon50 As String, NomeCompleto50 As String) As String

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim Sql = "SELECT NomeDeUsuario FROM Tb00Utilizadores WHERE NomeCompleto = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeCompleto", If(NomeCompleto50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As String = Reader(0)
        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' Same username-and-password count as ESTA_SENHA_EH_MESMO_DELE, but soft-deleted users are
    ''' excluded. A deleted account therefore gives False here.
    ''' </summary>
    Public Shared Function ESTE_USUARIO_EXISTE(StCon50 As String, NomeUsuario50 As String, Senha50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condicao = " WHERE NomeDeUsuario = ? and PalavraPasse = ? and Excluido = False"

        Sql = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(Senha50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()

        Dim Retorno As Integer = Reader(0)
        Conecta.Close()
        Return Retorno > 0
        End Using
    End Function

    ''' <summary>
    ''' Counts rows with the literal username 'admin', deleted or not. A soft-deleted admin
    ''' therefore still stops ADICIONAR_USUARIO_PADRAO1 from seeding a new one.
    ''' </summary>
    Public Shared Function JA_EXISTE_USUARIO_ADMIN(StCon50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condicao = " WHERE NomeDeUsuario = 'admin'"

        Sql = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Reader = Cmd.ExecuteReader
        Reader.Read()

        Dim Retorno As Integer = Reader(0)
        Conecta.Close()
        Return Retorno > 0
        End Using
    End Function

    ''' <summary>
    ''' Returns True when a user other than Username50 already has this full name. When editing user
    ''' "ana" to the name "Ana Silva", the count ignores ana's own row and is positive only if
    ''' another user holds that name.
    ''' </summary>
    Public Shared Function EXISTE_UM_USUARIO_COM_ESTE_NOME_ALEM_DESTE(StCon50 As String, Username50 As String, NomeCompleto50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condicao = " WHERE NomeDeUsuario <> ? and NomeCompleto = ?"

        Sql = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(Username50, ""))
        Cmd.Parameters.AddWithValue("@NomeCompleto", If(NomeCompleto50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()

        Dim Retorno As Integer = Reader(0)
        Conecta.Close()
        Return Retorno > 0
        End Using
    End Function

    ''' <summary>
    ''' Checks whether the admin still has all three seeded values together: username 'admin',
    ''' password 'admin' and the nine-zero phone.
    ''' </summary>
    Public Shared Function O_ADMIN_JA_ACTUALIZOU_SEUS_DADOS_INICIAIS(StCon50 As String) As Boolean

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condicao = " WHERE NomeDeUsuario = 'admin' and PalavraPasse = 'admin' and TelefoneDoUsuario = '000000000'"

        Sql = "SELECT COUNT(NomeDeUsuario) FROM Tb00Utilizadores" & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Reader = Cmd.ExecuteReader
        Reader.Read()

        Dim Retorno As Integer = Reader(0)
        Conecta.Close()
        ' The count is inverted. A still-untouched seed row gives 1 and False; changing either the
        ' password or the phone gives 0 and True. A missing admin row also gives True.
        Return Retorno <= 0
        End Using
    End Function

    ''' <summary>
    ''' Reads LastLoginDate for the user. It throws if the username is unknown or the column is
    ''' null, because Reader(0) is read without checking Read() or DBNull.
    ''' </summary>
    Public Shared Function BUSCAR_DATA_ULTIMO_LOGIN(StCon50 As String, NomeUsuario50 As String) As Date

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim Sql = "SELECT LastLoginDate FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As Date = Reader(0)
        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' Reads NextUpDateDate with the same unchecked single-row read as BUSCAR_DATA_ULTIMO_LOGIN.
    ''' </summary>
    Public Shared Function BUSCAR_DATA_PROXIMA_ACTUALIZACAO(StCon50 As String, NomeUsuario50 As String) As Date

        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim Sql = "SELECT NextUpDateDate FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As Date = Reader(0)
        Conecta.Close()
        Return Retorno
        End Using
    End Function

    ''' <summary>
    ''' The password counts as current only while NextUpDateDate is strictly later than Now. A date
    ''' set to tomorrow gives True; the creation timestamp stored by ADICIONAR gives False once it
    ''' has passed.
    ''' </summary>
    Public Shared Function ESTE_USUARIO_TEM_SENHA_ACTUALIZADA(StCon50 As String, NomeUsuario50 As String) As Boolean
        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim Sql = "SELECT NextUpDateDate FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As Date = Reader(0)
        Dim Actualizada As Boolean = (Retorno > Now)
        Conecta.Close()
        Return Actualizada
        End Using
    End Function

    ''' <summary>
    ''' Unlike ESTA_SENHA_EH_MESMO_DELE, which accepts any positive count, this needs exactly one
    ''' matching row. Two rows with the same username and password give False.
    ''' </summary>
    Public Shared Function ESTE_USUARIO_TEM_ESTA_SENHA(StCon50 As String, NomeUsuario50 As String, sENHA50 As String) As Boolean
        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Sql As String
        Dim Reader As OleDbDataReader
        Dim Condicao = " WHERE NomeDeUsuario = ? and PalavraPasse = ?"
        Sql = "SELECT count(PalavraPasse) from Tb00Utilizadores" & Condicao & ""

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Cmd.Parameters.AddWithValue("@PalavraPasse", If(sENHA50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As Integer = Reader(0)
        Conecta.Close()
        Return Retorno = 1
        End Using
    End Function

    ''' <summary>
    ''' Returns False only when Estado, uppercased, equals "BLOQUEADO", so "Bloqueado" and
    ''' "bloqueado" both count as blocked. Any other value, including "Normal", gives True. An
    ''' unknown username throws at Reader(0).
    ''' </summary>
    Public Shared Function ESTE_USUARIO_NAO_ESTA_BLOQUEADO(StCon50 As String, NomeUsuario50 As String) As Boolean
        Dim StCon As String = StCon50
        Using Conecta As New OleDbConnection
        Dim Cmd As New OleDbCommand

        Conecta.ConnectionString = StCon50
        Conecta.Open()
        Dim Reader As OleDbDataReader
        Dim Sql = "SELECT Estado FROM Tb00Utilizadores WHERE NomeDeUsuario = ?"

        Cmd.CommandText = Sql
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conecta
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(NomeUsuario50, ""))
        Reader = Cmd.ExecuteReader
        Reader.Read()
        Dim Retorno As String = Reader(0)
        Dim NaoBloqueado As Boolean = UCase(Retorno) <> "BLOQUEADO"
        Conecta.Close()
        Return NaoBloqueado
        End Using
    End Function
#End Region

End Class
