' Reads, compares and copies exemption-reason rows of table tb100MotivosDeIsencao between two
' OleDb databases, one reached by a "remote" connection string and one by a "local" one, and moves
' product or service rows from one reason code to another. Each method is Shared, opens its own
' OleDbConnection from the string it receives (or from Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL)
' and runs its own commands, so no connection is shared between calls. ESTE_MOTIVO_EXISTE and
' BUSCAR_REGISTO_POR_NUMERACAO are the building blocks: the counting methods call the first once
' per row of the other database, and ACTUALIZAR_TUDO_SOBRE_MOTIVOS_DE_ISENCAO deactivates every
' local row and then, for each remote code, fetches the record and inserts or updates it. All SQL
' uses positional ? placeholders, so the order of AddWithValue calls must match the order of the
' placeholders in the text.
Imports System.Data.OleDb
''' <summary>
''' An instance holds one row of tb100MotivosDeIsencao; the properties follow the column order
''' listed below, and BUSCAR_REGISTO_POR_NUMERACAO fills them by column index 0 to 11 in that order.
''' </summary>
Public Class UpDateAGT

    '1	NumeracaoDoGrupo	Number	1	Integer	
    '2	CodigoCategoriaImposto	String	2	50	
    '3	CodigoMotivo	String	8	50	
    '4	Designacao	String	30	250	
    '5	DescricaoAGT	String	100	250	
    '6	RegimeDoIVA	String	30	250	
    '7	DescricaoSigenatica	String	30	250	
    '8	EhParanada	Boolean	2	1	
    '9	Lei	String	20	100	
    '10	Numeracao	Number	0	Integer	
    '11	Excluido	Boolean	2	1	
    '12	Activo	Boolean	2	1

    Property NumeroGrupo As Integer
    ''' <summary>
    ''' Holds column CodigoCategoriaImposto (index 1).
    ''' </summary>
    Property IdCatImposto As String
    Property CodigoMotivo As String
    Property Designacao As String
    Property DescricaAGT As String
    Property RegimeIVA As String
    ''' <summary>
    ''' Holds column DescricaoSigenatica (index 6), under a different property name.
    ''' </summary>
    Property DescricaoJalnevan As String
    ''' <summary>
    ''' Holds column EhParanada (index 7); the name matches the column.
    ''' </summary>
    Property EhParanada As Boolean
    Property Lei As String
    Property Numeracao As Integer
    Property Excluido As Boolean
    Property Activo As Boolean


    ''' <summary>
    ''' Returns the first row whose CodigoMotivo equals IdMotivo50 as a filled UpDateAGT. If no row
    ''' matches, Read returns False and the first column read throws, so callers such as
    ''' ACTUALIZAR_TUDO_SOBRE_MOTIVOS_DE_ISENCAO only pass codes they have just listed from the same
    ''' database.
    ''' </summary>
    Shared Function BUSCAR_REGISTO_POR_NUMERACAO(ByVal St50 As String, ByVal IdMotivo50 As String) As UpDateAGT

        Dim Its As UpDateAGT
        Dim Str As String
        Dim TextoSeleccionar1, TextoSeleccionar2, Categoria As String
        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        ' The connection is opened before the Try, so a failed Open leaves nothing to close; once
        ' open, the Finally block closes it whether the read succeeds or throws.
        Conn.ConnectionString = St50
        Conn.Open()
        Try

        ' The trailing comma of the first part joins the two halves into one column list of twelve
        ' names, in the same order as the dR(0) to dR(11) reads below.
        TextoSeleccionar1 = "NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, RegimeDoIVA,"
        TextoSeleccionar2 = "DescricaoSigenatica, EhParanada, Lei, Numeracao, Excluido, Activo"

        Categoria = " WHERE CodigoMotivo = ?"

        Str = TextoSeleccionar1 & TextoSeleccionar2
        Str = " SELECT " & Str & " FROM tb100MotivosDeIsencao" & Categoria & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' Nothing is turned into an empty string so the single ? always gets a value; with an
        ' empty code, only rows whose CodigoMotivo is an empty string would match.
        Cmd.Parameters.AddWithValue("?", If(IdMotivo50, ""))

        Dim dR As OleDbDataReader = Cmd.ExecuteReader()
        ' The Boolean result is not checked; with no matching row, the dR(0) read below throws
        ' instead of returning an empty object.
        dR.Read()

        Its = New UpDateAGT
        ' Columns are read by position and converted implicitly from Object; a DBNull in any
        ' column makes the assignment throw, so every column of the row is expected to hold a
        ' value.
        Its.NumeroGrupo = dR(0)
        Its.IdCatImposto = dR(1)
        Its.CodigoMotivo = dR(2)
        Its.Designacao = dR(3)
        Its.DescricaAGT = dR(4)
        Its.RegimeIVA = dR(5)
        Its.DescricaoJalnevan = dR(6)
        Its.EhParanada = dR(7)
        Its.Lei = dR(8)
        Its.Numeracao = dR(9)
        Its.Excluido = dR(10)
        Its.Activo = dR(11)

        Return Its
        Finally
            Conn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists every row flagged Excluido = True as a full UpDateAGT. The outer reader supplies only
    ''' codes, and each code costs one more connection through BUSCAR_REGISTO_POR_NUMERACAO, so
    ''' three excluded rows mean four connections in total.
    ''' </summary>
    Shared Function LISTAR_TODOS_MOTIVOS_DE_ISENCAO_EXCLUIDOS(ByVal StringDeConexao50 As String) As List(Of UpDateAGT)

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Dim Dr As OleDbDataReader

        Dim Lista As List(Of UpDateAGT)
        Dim ElementoGerado As UpDateAGT

        Dim Str As String
        Dim Filtro As String
        Dim ApelidoMotivo As String

        Conn.ConnectionString = StringDeConexao50
        Conn.Open()

        Filtro = " WHERE Excluido = True"
        Str = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao"

        Str = Str & Filtro & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn

        Dr = Cmd.ExecuteReader

        Lista = New List(Of UpDateAGT)

        While Dr.Read

            ApelidoMotivo = Dr(0)
            ElementoGerado = New UpDateAGT
            ' The lookup goes by code alone, so if a code appears on more than one row it returns
            ' whichever of those rows comes first, which need not be the excluded one.
            ElementoGerado = BUSCAR_REGISTO_POR_NUMERACAO(StringDeConexao50, ApelidoMotivo)
            Lista.Add(ElementoGerado)

        End While

        Conn.Close()
        Return Lista

    End Function

    ''' <summary>
    ''' Returns every CodigoMotivo in the table in reader order, duplicates included and with no
    ''' filter on Excluido or Activo; an empty table gives an empty list, not Nothing.
    ''' </summary>
    Shared Function LISTAR_TODOS_CODIGOS_DE_MOTIVOS_DE_ISENCAO(ByVal StringDeConexao50 As String) As List(Of String)

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Dim Dr As OleDbDataReader

        Dim Lista As List(Of String)
        Dim Elemento As String

        Dim Str As String

        Conn.ConnectionString = StringDeConexao50
        Conn.Open()

        Str = " SELECT CodigoMotivo FROM tb100MotivosDeIsencao"

        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn

        Dr = Cmd.ExecuteReader

        Lista = New List(Of String)

        While Dr.Read

            ' The implicit conversion from Object throws on a DBNull code.
            Elemento = Dr(0)
            Lista.Add(Elemento)

        End While

        Conn.Close()
        Return Lista

    End Function

    ''' <summary>
    ''' Counts the local rows whose code has no match in the remote table. Each local row triggers
    ''' one COUNT query on the remote database, so the cost grows with the local row count.
    ''' Duplicates count once per row: a local code A stored twice and missing remotely adds 2.
    ''' </summary>
    Shared Function QUANTOS_MOTIVOS_TEM_NO_LOCAL_E_NAO_TEM_NO_REMOTO(ByVal ConexaoRemota50 As String, ByVal ConexaoLocal50 As String) As Integer

        Dim Tabela As String = "tb100MotivosDeIsencao"

        Dim TextoSeleccionar As String

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Dim Dr As OleDbDataReader

        Dim Str As String

        Dim CampoFiltro As String
        Dim Criterio, Texto As String

        Dim Cont As Integer
        Dim Repetidos As String
        Dim ExisteNoRespectivaBase As Boolean

        Dim IdMotivoLocal, NomeMotivoLocal As String

        Criterio = ""
        TextoSeleccionar = "CodigoMotivo, Designacao"

        Conn.ConnectionString = ConexaoLocal50
        Conn.Open()

        Str = " SELECT " & TextoSeleccionar & " FROM " & Tabela & "" & Criterio & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn

        Dr = Cmd.ExecuteReader

        Cont = 0

        ' Designacao is read into NomeMotivoLocal but only the code decides the count.
        While Dr.Read

            IdMotivoLocal = Dr(0)
            NomeMotivoLocal = Dr(1)

            ExisteNoRespectivaBase = ESTE_MOTIVO_EXISTE(ConexaoRemota50, IdMotivoLocal)

            If ExisteNoRespectivaBase = False Then
                Cont = Cont + 1

            End If
        End While

        Conn.Close()

        Return Cont

    End Function

    ''' <summary>
    ''' Mirror of the previous method: it walks the remote rows and checks each code against the
    ''' local database. IdMotivoLocal here holds a remote code, despite its name.
    ''' </summary>
    Shared Function QUANTOS_MOTIVOS_TEM_NO_remoto_E_NAO_TEM_NO_LOCAL(ByVal ConexaoRemota50 As String, ByVal ConexaoLocal50 As String) As Integer

        Dim Tabela As String = "tb100MotivosDeIsencao"

        Dim TextoSeleccionar As String

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand
        Dim Dr As OleDbDataReader

        Dim Str As String

        Dim CampoFiltro As String
        Dim Criterio, Texto As String

        Dim Cont As Integer
        Dim Repetidos As String
        Dim ExisteNoRespectivaBase As Boolean

        Dim IdMotivoLocal, NomeMotivoLocal As String

        Criterio = ""
        TextoSeleccionar = "CodigoMotivo, Designacao"

        Conn.ConnectionString = ConexaoRemota50
        Conn.Open()

        Str = " SELECT " & TextoSeleccionar & " FROM " & Tabela & "" & Criterio & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn

        Dr = Cmd.ExecuteReader

        Cont = 0

        While Dr.Read

            IdMotivoLocal = Dr(0)
            NomeMotivoLocal = Dr(1)

            ' The existence check runs against ConexaoLocal50, the opposite side from the reader
            ' opened on ConexaoRemota50.
            ExisteNoRespectivaBase = ESTE_MOTIVO_EXISTE(ConexaoLocal50, IdMotivoLocal)

            If ExisteNoRespectivaBase = False Then
                Cont = Cont + 1
            End If
        End While

        Conn.Close()

        Return Cont

    End Function

    ''' <summary>
    ''' Sums both one-sided counts, giving the size of the difference between the two code sets.
    ''' Example: local codes {A, B, C} and remote {B, C, D} give 1 (A) plus 1 (D) = 2; a result of 0
    ''' means every code on each side is also present on the other.
    ''' </summary>
    Shared Function QUANTOS_MOTIVOS_DE_ISENCAO_NAO_ESTAO_CONFORME(ByVal ConexaoRemota50 As String, ByVal ConexaoLocal50 As String) As Integer
        Dim ValorLocal As Integer = QUANTOS_MOTIVOS_TEM_NO_LOCAL_E_NAO_TEM_NO_REMOTO(ConexaoRemota50, ConexaoLocal50)
        Dim ValorRemoto As Integer = QUANTOS_MOTIVOS_TEM_NO_remoto_E_NAO_TEM_NO_LOCAL(ConexaoRemota50, ConexaoLocal50)

        Dim ValorSoma As Integer

        ValorSoma = ValorLocal + ValorRemoto
        Return ValorSoma

    End Function


    ''' <summary>
    ''' Updates the row of StRemota50 whose CodigoMotivo equals IdMot50 with the other eleven
    ''' values, taking them as separate arguments instead of an UpDateAGT. It returns True only when
    ''' exactly one row changed: a missing code gives 0, and a code stored twice gives 2, both
    ''' False.
    ''' </summary>
    Shared Function ACTUALIZAR11(StRemota50 As String, NumGpo50 As Integer, IdCatImp50 As String, IdMot50 As String, Nome50 As String, DescAGT50 As String, Regime50 As String, DesSige50 As String, EhParaNada50 As Boolean, Lei50 As String, Numeracao50 As Integer, Excluido50 As Boolean, Activo50 As Boolean) As Boolean

        Dim ColunasJuntas As String
        Dim Setagem11, Setagem22, Setagem33, Setagem44 As String

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Conn.ConnectionString = StRemota50
        Conn.Open()

        Setagem11 = "NumeracaoDoGrupo = ?, CodigoCategoriaImposto = ?,"
        Setagem22 = "Designacao = ?, DescricaoAGT = ?, RegimeDoIVA = ?,"
        Setagem33 = "DescricaoSigenatica = ?, EhParanada = ?, Lei = ?,"
        Setagem44 = "Numeracao = ?, Excluido = ?, Activo = ?"

        ColunasJuntas = Setagem11 & Setagem22 & Setagem33 & Setagem44

        Dim Filtro As String = " WHERE CodigoMotivo = ?"

        ' CodigoMotivo is left out of the SET list because it is the key in the WHERE clause, so
        ' this text has eleven SET placeholders followed by one WHERE placeholder.
        Dim Str As String = "UPDATE tb100MotivosDeIsencao SET " & ColunasJuntas & "" & Filtro & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' OleDb binds by position, not by the "?" name, so these eleven values must follow the SET
        ' order exactly and the key must come last as the twelfth.
        Cmd.Parameters.AddWithValue("?", NumGpo50)
        Cmd.Parameters.AddWithValue("?", If(IdCatImp50, ""))
        Cmd.Parameters.AddWithValue("?", If(Nome50, ""))
        Cmd.Parameters.AddWithValue("?", If(DescAGT50, ""))
        Cmd.Parameters.AddWithValue("?", If(Regime50, ""))
        Cmd.Parameters.AddWithValue("?", If(DesSige50, ""))
        Cmd.Parameters.AddWithValue("?", EhParaNada50)
        Cmd.Parameters.AddWithValue("?", If(Lei50, ""))
        Cmd.Parameters.AddWithValue("?", Numeracao50)
        Cmd.Parameters.AddWithValue("?", Excluido50)
        Cmd.Parameters.AddWithValue("?", Activo50)
        Cmd.Parameters.AddWithValue("?", If(IdMot50, ""))

        ' An UPDATE run through ExecuteReader returns no rows, but RecordsAffected still reports
        ' how many rows it changed.
        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Dim NumRegRecebeRemovidos As Integer = Dr.RecordsAffected

        Conn.Close()

        If NumRegRecebeRemovidos = 1 Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Inserts one reason from separate arguments and always returns True; a failed insert throws
    ''' instead of returning False.
    ''' </summary>
    Shared Function ADICIONAR1111(StRemota50 As String, NumGpo50 As Integer, IdCatImp50 As String, IdMot50 As String, Nome50 As String, DescAGT50 As String, Regime50 As String, DesSige50 As String, EhParaNada50 As Boolean, Lei50 As String, Numeracao50 As Integer, Excluido50 As Boolean, Activo50 As Boolean) As Boolean

        Dim ColunasJuntas As String
        Dim ValoresJuntos As String

        Dim TextoSeleccionar11 As String
        Dim TextoSeleccionar22 As String

        Dim Setagem11, Setagem22, Setagem33, Setagem44 As String

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        ' The row is written to the database named by Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL, not
        ' to StRemota50.
        Conn.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL
        Conn.Open()

        TextoSeleccionar11 = "NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, RegimeDoIVA,"
        TextoSeleccionar22 = "DescricaoSigenatica, EhParanada, Lei, Numeracao, Excluido, Activo"

        ColunasJuntas = TextoSeleccionar11 & TextoSeleccionar22

        ' Six, four and two placeholders make twelve, one per column in ColunasJuntas; unlike the
        ' UPDATE, CodigoMotivo is a normal value here, third in order.
        Setagem11 = "?, ?, ?, ?, ?, ?,"
        Setagem22 = "?, ?, ?, ?,"
        Setagem33 = "?, ?"
        Setagem44 = Setagem11 & Setagem22 & Setagem33


        Dim Str As String = "INSERT INTO tb100MotivosDeIsencao (" & ColunasJuntas & ") VALUES (" & Setagem44 & ")"
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' The twelve values follow the column list order, so IdMot50 goes third, between the
        ' category and the name.
        Cmd.Parameters.AddWithValue("?", NumGpo50)
        Cmd.Parameters.AddWithValue("?", If(IdCatImp50, ""))
        Cmd.Parameters.AddWithValue("?", If(IdMot50, ""))
        Cmd.Parameters.AddWithValue("?", If(Nome50, ""))
        Cmd.Parameters.AddWithValue("?", If(DescAGT50, ""))
        Cmd.Parameters.AddWithValue("?", If(Regime50, ""))
        Cmd.Parameters.AddWithValue("?", If(DesSige50, ""))
        Cmd.Parameters.AddWithValue("?", EhParaNada50)
        Cmd.Parameters.AddWithValue("?", If(Lei50, ""))
        Cmd.Parameters.AddWithValue("?", Numeracao50)
        Cmd.Parameters.AddWithValue("?", Excluido50)
        Cmd.Parameters.AddWithValue("?", Activo50)

        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Conn.Close()

        Return True

    End Function


    ''' <summary>
    ''' Same insert as ADICIONAR1111 but reads the twelve values from an UpDateAGT; it also targets
    ''' Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL and returns True unless the insert throws.
    ''' </summary>
    Shared Function ADICIONAR(StRemota50 As String, Elemento50 As UpDateAGT) As Boolean

        Dim ColunasJuntas As String
        Dim ValoresJuntos As String

        Dim TextoSeleccionar11 As String
        Dim TextoSeleccionar22 As String
        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Conn.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL
        Conn.Open()

        TextoSeleccionar11 = "NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, RegimeDoIVA,"
        TextoSeleccionar22 = "DescricaoSigenatica, EhParanada, Lei, Numeracao, Excluido, Activo"

        ColunasJuntas = TextoSeleccionar11 & TextoSeleccionar22

        Dim Setagem11, Setagem22, Setagem33, Setagem44 As String

        ' Five, five and two placeholders give the same twelve as in ADICIONAR1111, grouped
        ' differently.
        Setagem11 = "?, ?, ?, ?, ?,"
        Setagem22 = "?, ?, ?, ?, ?,"
        Setagem33 = "?, ?"
        Setagem44 = Setagem11 & Setagem22 & Setagem33

        Dim Str As String = "INSERT INTO tb100MotivosDeIsencao (" & ColunasJuntas & ") VALUES (" & Setagem44 & ")"
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' A Nothing string property is sent as an empty string; the Integer and Boolean properties
        ' are always sent as they are.
        Cmd.Parameters.AddWithValue("?", Elemento50.NumeroGrupo)
        Cmd.Parameters.AddWithValue("?", If(Elemento50.IdCatImposto, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.CodigoMotivo, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.Designacao, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.DescricaAGT, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.RegimeIVA, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.DescricaoJalnevan, ""))
        Cmd.Parameters.AddWithValue("?", Elemento50.EhParanada)
        Cmd.Parameters.AddWithValue("?", If(Elemento50.Lei, ""))
        Cmd.Parameters.AddWithValue("?", Elemento50.Numeracao)
        Cmd.Parameters.AddWithValue("?", Elemento50.Excluido)
        Cmd.Parameters.AddWithValue("?", Elemento50.Activo)

        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Conn.Close()

        Return True

    End Function

    ''' <summary>
    ''' Object form of ACTUALIZAR11: it updates the row of StRemota50 matching
    ''' Elemento50.CodigoMotivo and returns True only when exactly one row changed.
    ''' </summary>
    Shared Function ACTUALIZAR(StRemota50 As String, Elemento50 As UpDateAGT) As Boolean

        Dim ColunasJuntas As String
        Dim Setagem11, Setagem22, Setagem33, Setagem44 As String

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Conn.ConnectionString = StRemota50
        Conn.Open()

        Setagem11 = "NumeracaoDoGrupo = ?, CodigoCategoriaImposto = ?,"
        Setagem22 = "Designacao = ?, DescricaoAGT = ?, RegimeDoIVA = ?,"
        Setagem33 = "DescricaoSigenatica = ?, EhParanada = ?, Lei = ?,"
        Setagem44 = "Numeracao = ?, Excluido = ?, Activo = ?"
        ColunasJuntas = Setagem11 & Setagem22 & Setagem33 & Setagem44

        Dim Filtro As String = " WHERE CodigoMotivo = ?"

        Dim Str As String = "UPDATE tb100MotivosDeIsencao SET " & ColunasJuntas & "" & Filtro & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", Elemento50.NumeroGrupo)
        Cmd.Parameters.AddWithValue("?", If(Elemento50.IdCatImposto, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.Designacao, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.DescricaAGT, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.RegimeIVA, ""))
        Cmd.Parameters.AddWithValue("?", If(Elemento50.DescricaoJalnevan, ""))
        Cmd.Parameters.AddWithValue("?", Elemento50.EhParanada)
        Cmd.Parameters.AddWithValue("?", If(Elemento50.Lei, ""))
        Cmd.Parameters.AddWithValue("?", Elemento50.Numeracao)
        Cmd.Parameters.AddWithValue("?", Elemento50.Excluido)
        Cmd.Parameters.AddWithValue("?", Elemento50.Activo)
        ' The key is bound last because the WHERE placeholder follows the eleven SET placeholders.
        Cmd.Parameters.AddWithValue("?", If(Elemento50.CodigoMotivo, ""))

        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Dim NumRegRecebeRemovidos As Integer = Dr.RecordsAffected

        Conn.Close()

        If NumRegRecebeRemovidos = 1 Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Full sync of reason rows from the remote database into the local one. A remote row whose
    ''' code is missing locally is inserted through ADICIONAR; a row already present is overwritten
    ''' through ACTUALIZAR, including its own Excluido and Activo flags. Local codes absent from the
    ''' remote side are left deactivated. Example: local {A, B}, remote {B, C} gives A deactivated,
    ''' B overwritten, C inserted.
    ''' </summary>
    Shared Function ACTUALIZAR_TUDO_SOBRE_MOTIVOS_DE_ISENCAO(ByVal ConexaoRemota50 As String, ByVal ConexaoLocal50 As String) As Integer

        ' Every local row is first marked Excluido = True and Activo = False. Only rows rewritten
        ' in the loop below take their values from the fetched record.
        Dim DesactivaTodosOk As Boolean = DESACTIVAR_TODOS_MOTIVOS_DE_ISENCAO(ConexaoLocal50)

        ' The list is fetched once, before the loop, so each iteration needs two more connections:
        ' one for the remote record and one for the local existence check.
        Dim ListaRemoto As List(Of String) = New List(Of String)
        ListaRemoto = LISTAR_TODOS_CODIGOS_DE_MOTIVOS_DE_ISENCAO(ConexaoRemota50)

        Dim IdMotivo50 As String
        Dim ElementoTocado As UpDateAGT
        Dim ExistoCom50Anos As Boolean
        Dim AcrescentaNovoOK As Boolean

        For Each IdMotivo50 In ListaRemoto
            ElementoTocado = New UpDateAGT
            ElementoTocado = BUSCAR_REGISTO_POR_NUMERACAO(ConexaoRemota50, IdMotivo50)
            ' Existence is tested by code alone against the local database, so the choice between
            ' insert and update depends only on CodigoMotivo.
            ExistoCom50Anos = ESTE_MOTIVO_EXISTE(ConexaoLocal50, IdMotivo50)
            If ExistoCom50Anos = False Then
                ' ADICIONAR writes through Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL, while the
                ' update in the Else branch goes through ConexaoLocal50; both calls hit the same
                ' table only when the two strings name the same database.
                AcrescentaNovoOK = ADICIONAR(ConexaoRemota50, ElementoTocado)
            Else
                ' The Boolean result is discarded; if the local code is stored twice, both rows
                ' are updated even though ACTUALIZAR returns False.
                ACTUALIZAR(ConexaoLocal50, ElementoTocado)

            End If

        Next

        ' The Boolean turns into an Integer on return: True becomes -1 and False becomes 0, so the
        ' result says only whether the first deactivation touched any row, not how many reasons
        ' were synced.
        Return DesactivaTodosOk

    End Function

    ''' <summary>
    ''' Updates every row of the table named by the connection string, since the filter is empty;
    ''' ACTUALIZAR_TUDO_SOBRE_MOTIVOS_DE_ISENCAO passes the local string here.
    ''' </summary>
    Shared Function DESACTIVAR_TODOS_MOTIVOS_DE_ISENCAO(ByVal StConecaoRemota50 As String) As Boolean

        Dim ColunasPraActualizar As String
        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Conn.ConnectionString = StConecaoRemota50
        Conn.Open()

        ' Boolean literals True and False are written straight into the SQL text, so no parameters
        ' are bound for this command.
        ColunasPraActualizar = "Excluido = True, Activo = False"
        Dim Filtro As String = ""

        Dim Str As String = "UPDATE tb100MotivosDeIsencao SET " & ColunasPraActualizar & "" & Filtro & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn

        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Dim NumRegRecebeRemovidos As Integer = Dr.RecordsAffected

        Conn.Close()

        ' True when at least one row was deactivated.
        If NumRegRecebeRemovidos >= 1 Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Marks a single code as excluded and inactive. It returns True only when exactly one row
    ''' changed; an unknown code gives False, and a duplicated code updates every copy but still
    ''' gives False.
    ''' </summary>
    Shared Function DESACTIVAR_UM_MOTIVO_DE_ISENCAO(ByVal StConecaoRemota50 As String, ByVal IdMotivo50 As String) As Boolean

        Dim ColunasPraActualizar As String
        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Conn.ConnectionString = StConecaoRemota50
        Conn.Open()

        ColunasPraActualizar = "Excluido = True, Activo = False"
        Dim Filtro As String = " WHERE CodigoMotivo = ?"

        Dim Str As String = "UPDATE tb100MotivosDeIsencao SET " & ColunasPraActualizar & "" & Filtro & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        Cmd.Parameters.AddWithValue("?", If(IdMotivo50, ""))

        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Dim NumRegRecebeRemovidos As Integer = Dr.RecordsAffected

        Conn.Close()

        If NumRegRecebeRemovidos = 1 Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Moves every product or service row from IdMotivoAntigo50 to IdMotivoNovo50 and writes the
    ''' new reason name alongside it. The target table is chosen from the text of
    ''' Entidade_Servico_ou_Produto50; the column names are the same in both tables.
    ''' </summary>
    Shared Function ALTERAR_MOTIVO_DOS_PODUTOS_COM_ESTE_MOTIVO(ByVal StRemota50 As String, ByVal Entidade_Servico_ou_Produto50 As String, ByVal IdMotivoAntigo50 As String, IdMotivoNovo50 As String, NomeMotivo50 As String) As Boolean

        Dim Tabela As String = "tb03Produtos"

        Dim CampoMotivo As String = "CodigoMotivo"
        Dim CampoDesignacao As String = "DesignacaoDoMotivo"
        Dim Col44, Col33, NomeMotivoAntigo50 As String

        ' The comparison runs on the upper-cased text, so "Serviço", "SERVICO" or "servico" select
        ' tb011Servicos, while any other value keeps the default tb03Produtos.
        If UCase(Entidade_Servico_ou_Produto50) = "SERVIÇO" Or UCase(Entidade_Servico_ou_Produto50) = "SERVICO" Then
            Tabela = "tb011Servicos"
            CampoMotivo = "CodigoMotivo"
            CampoDesignacao = "DesignacaoDoMotivo"
        End If

        Dim Conn = New OleDbConnection
        Dim Cmd = New OleDbCommand

        Conn.ConnectionString = StRemota50
        Conn.Open()

        ' Yields "CodigoMotivo = ?, DesignacaoDoMotivo = ?" and " WHERE CodigoMotivo = ?", three
        ' placeholders bound below as new code, new name, old code.
        Col33 = "" & CampoMotivo & " = ?, " & CampoDesignacao & " = ?"
        Col44 = " WHERE " & CampoMotivo & " = ?"

        Dim Str As String = "UPDATE " & Tabela & " SET " & Col33 & "" & Col44 & ""
        Str = Str
        Cmd.CommandText = Str
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conn
        ' The WHERE value comes last because its placeholder is third in the text; swapping the
        ' new and old codes would reverse the move.
        Cmd.Parameters.AddWithValue("?", If(IdMotivoNovo50, ""))
        Cmd.Parameters.AddWithValue("?", If(NomeMotivo50, ""))
        Cmd.Parameters.AddWithValue("?", If(IdMotivoAntigo50, ""))

        Dim Dr As OleDbDataReader = Cmd.ExecuteReader()
        Dim NumRegRecebeRemovidos As Integer = Dr.RecordsAffected

        Conn.Close()

        ' True when at least one row moved.
        If NumRegRecebeRemovidos >= 1 Then
            Return True
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Deletes every row of VariaveisADD in the database named by
    ''' Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL and returns True whenever the statement runs, even
    ''' if the table was already empty; a failure throws instead.
    ''' </summary>
    Shared Function ZERRAR_TABELA_DE_VAIRIAVEIS_LOCAIS() As Boolean

        Dim Conn As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conn.ConnectionString = Aplicacao.CRIAR_STRING_DE_CONEXAO_LOCAL
        Conn.Open()

        Dim St As String = "DELETE FROM VariaveisADD"
        St = St
        Comando.CommandText = St
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conn

        Dim R As OleDb.OleDbDataReader = Comando.ExecuteReader

        Conn.Close()

        Return True

    End Function

    ''' <summary>
    ''' Returns the CodigoMotivo of the first row whose DescricaoAGT equals the given text exactly.
    ''' If no row matches, reading rr(0) throws after the unchecked Read, and the Finally block
    ''' still closes the connection.
    ''' </summary>
    Shared Function BUSCAR_CODIGO_MOTIVO_POR_NOME_AGT(ByVal StConecaoREMOTA50 As String, ByVal DesignacaoAGT50 As String) As String
        Dim IdMotivoASerBuscado As String
        Dim Conn As New OleDbConnection
        Dim Comando As New OleDbCommand

        Dim St As String

        Conn.ConnectionString = StConecaoREMOTA50
        Conn.Open()
        Try

        St = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao WHERE DescricaoAGT = ?"
        Comando.CommandText = St
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conn
        Comando.Parameters.AddWithValue("?", If(DesignacaoAGT50, ""))

        Dim rr As OleDb.OleDbDataReader = Comando.ExecuteReader
        rr.Read()

        ' Implicit conversion from Object, so a DBNull code throws here.
        IdMotivoASerBuscado = rr(0)
        Finally
            Conn.Close()
        End Try
        ' The return sits after the Try so it runs only when the read succeeded; an exception
        ' leaves the method before this line.
        Return IdMotivoASerBuscado

    End Function

    ''' <summary>
    ''' Shared existence test used by the counting methods and by the full sync. COUNT always
    ''' returns one row, so Read never comes back empty: a missing code gives 0 and thus False, and
    ''' a duplicated code gives 2 and thus True.
    ''' </summary>
    Shared Function ESTE_MOTIVO_EXISTE(ByVal StConecaoREMOTA50 As String, ByVal IdMotivo50 As String) As Boolean
        Dim Filtro As String
        Dim Conn As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim QuantosRegistosRemoto As Integer
        Dim EncontradoSimOuNao As Boolean
        Dim St As String

        Conn.ConnectionString = StConecaoREMOTA50
        Conn.Open()

        Filtro = " WHERE CodigoMotivo = ?"
        St = " SELECT COUNT(CodigoMotivo) FROM tb100MotivosDeIsencao" & Filtro & ""
        St = St
        Comando.CommandText = St
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conn
        Comando.Parameters.AddWithValue("?", If(IdMotivo50, ""))
        Dim rr As OleDb.OleDbDataReader = Comando.ExecuteReader
        rr.Read()
        QuantosRegistosRemoto = rr(0)
        Conn.Close()
        ' Any count above zero means found, so this method cannot tell a duplicated code from a
        ' single one.
        EncontradoSimOuNao = QuantosRegistosRemoto > 0
        Return EncontradoSimOuNao

    End Function

    ''' <summary>
    ''' Counts the rows of NomeTabela50 whose CodigoMotivo equals the given code, for example
    ''' tb03Produtos or tb011Servicos as used above; 0 means no row uses the code.
    ''' </summary>
    Shared Function QUANTOS_PRODUTOS_OU_SERVICOTEM_ESTE_MOTIVO(ByVal StConecaoREMOTA50 As String, ByVal IdMotivo50 As String, ByVal NomeTabela50 As String) As Integer
        Dim Filtro As String
        Dim Conn As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim St As String
        Dim QuantosRegistosRemoto As Integer

        Conn.ConnectionString = StConecaoREMOTA50
        Conn.Open()
        Filtro = " WHERE CodigoMotivo = ?"
        ' A ? placeholder can stand only for a value, not for a table name, so the table name is
        ' joined into the text and must name a table that has a CodigoMotivo column.
        St = " SELECT COUNT(CodigoMotivo) FROM " & NomeTabela50 & "" & Filtro & ""
        St = St
        Comando.CommandText = St
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conn
        Comando.Parameters.AddWithValue("?", If(IdMotivo50, ""))
        Dim rr As OleDb.OleDbDataReader = Comando.ExecuteReader
        rr.Read()

        QuantosRegistosRemoto = rr(0)
        Conn.Close()
        Return QuantosRegistosRemoto
    End Function

End Class
