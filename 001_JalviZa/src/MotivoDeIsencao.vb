''' <summary>
''' Models one tax exemption reason and reads and updates the tb100MotivosDeIsencao table through
''' OleDb. Each instance method opens its own connection from the stored connection string, runs one
''' query, copies columns into new MotivoDeIsencao objects or plain strings by ordinal position, and
''' closes the connection before returning. Lookups return a single object or string, listings
''' return lists, and the two updates report success only when exactly one row changed. Every object
''' a query builds gets the same connection string, so it can run further queries itself. No state
''' is shared between calls apart from that string.
''' </summary>
Public Class MotivoDeIsencao
    Public Property NumeroGrupo As Integer
    Public Property CodigoCategoriaImposto As String
    Public Property Codigo_motivo As String
    Public Property Designacao1 As String
    Public Property DescricaoCompleta As String
    Public Property Nome_da_Categoria As String
    Public Property LeiConcernente As String
    Public Property RegimeDoIva As String
    Public Property NomeSigenatico As String
    ''' <summary>
    ''' Excluido and Esta_Activo are independent flags read from the Excluido and Activo columns;
    ''' only LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO filters on both.
    ''' </summary>
    Public Property Excluido As Boolean
    ''' <summary>
    ''' Display text filled only by LISTAR_TODOS, derived from Esta_Activo; objects from the lookup
    ''' methods leave it Nothing.
    ''' </summary>
    Public Property Estado1 As String
    Public Property Esta_Activo As Boolean
    ''' <summary>
    ''' Set once by the constructor and used as the ConnectionString of every connection the
    ''' instance methods open.
    ''' </summary>
    Private Property String_de_conexao_local80 As String


    ''' <summary>
    ''' Callers need an instance holding a connection string before any query method can run,
    ''' because every instance method reads it.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub


    ''' <summary>
    ''' Returns all rows except those with EhParanada set, in Numeracao order, with Estado1 computed
    ''' per row; an empty table gives an empty list.
    ''' </summary>
    Public Function LISTAR_TODOS() As List(Of MotivoDeIsencao)
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta
        Dim campos_da_tabela_Motivos_De_Isencao As String = "NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, RegimeDoIVA,"
        Dim NOmes_Campos As String = "DescricaoSigenatica, Lei, Excluido, Activo"
        Dim Condicao As String
        ' The two field strings join as "...RegimeDoIVA,DescricaoSigenatica, ...", so the select
        ' list has ten columns and the reader ordinals 0 to 9 below depend on this exact order.
        Dim Campos_unidos As String = campos_da_tabela_Motivos_De_Isencao & NOmes_Campos

        ' Rows flagged EhParanada are left out here, and they are the rows
        ' BUSCAR_MOTIVO_PADRAO_DA_CATEGORIA looks up.
        Condicao = " where EhParanada = False"
        Dim Tudo As String = "SELECT " & Campos_unidos & " FROM tb100MotivosDeIsencao" & Condicao & " ORDER BY Numeracao"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao

        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        Dim Resultados As New List(Of MotivoDeIsencao)
        Do While leitor.Read
            Dim Motivo_isencao As New MotivoDeIsencao(Me.String_de_conexao_local80)
            ' Values are taken by position, not by name: ordinal 5 is RegimeDoIVA and 6 is
            ' DescricaoSigenatica, so adding or reordering a field in the strings above shifts
            ' every later assignment.
            Motivo_isencao.NumeroGrupo = leitor(0)
            Motivo_isencao.CodigoCategoriaImposto = leitor(1)
            Motivo_isencao.Codigo_motivo = leitor(2)
            Motivo_isencao.Designacao1 = leitor(3)
            Motivo_isencao.DescricaoCompleta = leitor(4)
            Motivo_isencao.RegimeDoIva = leitor(5)
            Motivo_isencao.NomeSigenatico = leitor(6)
            Motivo_isencao.LeiConcernente = leitor(7)
            Motivo_isencao.Excluido = leitor(8)
            Motivo_isencao.Esta_Activo = leitor(9)
            ' For example, a row with Activo True gets Estado1 "Activado" and one with Activo
            ' False gets "Desactivado".
            If Motivo_isencao.Esta_Activo = True Then
                Motivo_isencao.Estado1 = "Activado"
            Else
                Motivo_isencao.Estado1 = "Desactivado"
            End If
            Resultados.Add(Motivo_isencao)
        Loop
        ligacao.Close()
        Return Resultados
    End Function


    ''' <summary>
    ''' Finds one reason by CodigoMotivo and also fills Nome_da_Categoria from the joined category
    ''' table; RegimeDoIva, NomeSigenatico, Excluido and Estado1 stay unset.
    ''' </summary>
    Public Function BUSCAR_UM_MOTIVO_POR_CODIGO(Codigo_do_Motivo50 As String) As MotivoDeIsencao
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta

        Dim Campos_Categoria As String = "M.CodigoCategoriaImposto, M.CodigoMotivo,"
        Dim Campos_Categoria2 As String = "M.Designacao, M.DescricaoAGT, M.Lei, M.Activo,"
        Dim CampoAExibir As String = "C.Designacao"
        Dim Campos_unidos As String = Campos_Categoria & Campos_Categoria2 & CampoAExibir

        Dim Tabelas As String = "tb100MotivosDeIsencao as M, tb100CategoriaImpostos as C"


        ' The join is written as a WHERE equality between the two tables, so a reason whose
        ' category code has no row in tb100CategoriaImpostos is not found.
        Dim Condicao1 As String = " where M.CodigoCategoriaImposto = C.CodigoCategoriaImposto"
        Dim Condicao2 As String = " And M.CodigoMotivo = ?"
        Dim Condicao3 As String = ""
        Dim Condicao As String = Condicao1 & Condicao2 & Condicao3

        Dim Tudo As String = "SELECT " & Campos_unidos & " FROM " & Tabelas & Condicao

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        ' OleDb binds "?" placeholders by position, so parameters must be added in the order the
        ' placeholders appear; a Nothing code is sent as an empty string.
        comando.Parameters.AddWithValue("?", If(Codigo_do_Motivo50, ""))

        Try
        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        leitor.Read()
        Dim Motivo_isencao As New MotivoDeIsencao(Me.String_de_conexao_local80)
        Motivo_isencao.CodigoCategoriaImposto = leitor(0)
        Motivo_isencao.Codigo_motivo = leitor(1)
        Motivo_isencao.Designacao1 = leitor(2)
        Motivo_isencao.DescricaoCompleta = leitor(3)
        Motivo_isencao.LeiConcernente = leitor(4)
        Motivo_isencao.Esta_Activo = leitor(5)
        ' Ordinal 6 is C.Designacao, the category's name; both tables have a Designacao column,
        ' but reading by position avoids any name clash.
        Motivo_isencao.Nome_da_Categoria = leitor(6)

        Return Motivo_isencao
        Finally
            ligacao.Close()
        End Try
    End Function


    ''' <summary>
    ''' Shared and does not touch the database: it only shows a message box and returns the text
    ''' "Vazio", whatever arguments are passed.
    ''' </summary>
    Public Shared Function ADICIONAR(Designacao50 As String, Descricao50 As String, CodigoMotivo50 As String) As String

        MessageBox.Show("Nesta versão não é possível adicionar novo")

        Return "Vazio"
    End Function


    ''' <summary>
    ''' Updates Designacao, DescricaoAGT and Activo of the row with the given CodigoMotivo; returns
    ''' True only when exactly one row changed, so an unknown code, or a code matching several rows,
    ''' yields False.
    ''' </summary>
    Public Function Actualiar(CodigoMotivo50 As String, Designacao50 As String, Descricao50 As String, Activo50 As Boolean) As Boolean
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()
        '  Indicar a consulta
        Dim Motivo As String = "Designacao = ?, DescricaoAGT = ?, Activo = ?"
        Dim Campos As String = ""

        Dim camposDosMotivosDeIsencao As String = Motivo & Campos
        Dim Actualizar As String = "UPDATE tb100MotivosDeIsencao SET " & camposDosMotivosDeIsencao & " WHERE CodigoMotivo = ?"

        comando.CommandText = Actualizar
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        ' Added in SET order first and WHERE last, matching the four positional placeholders;
        ' reordering these calls would write values into the wrong columns.
        comando.Parameters.AddWithValue("?", If(Designacao50, ""))
        comando.Parameters.AddWithValue("?", If(Descricao50, ""))
        comando.Parameters.AddWithValue("?", Activo50)
        comando.Parameters.AddWithValue("?", If(CodigoMotivo50, ""))

        '  Executar a consulta
        leitor = comando.ExecuteReader()
        ' RecordsAffected on the reader of an UPDATE gives the number of changed rows, for example
        ' 1 for a single match and 0 when no code matches.
        Dim linhasAfectadas As Integer = leitor.RecordsAffected
        ligacao.Close()
        If linhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Changes only the Activo flag of the row with the given code; same one-row success rule as
    ''' Actualiar.
    ''' </summary>
    Public Function ACTUALIZAR_OU_DESACTIVAR(CodigoMotivo50 As String, Activo50 As Boolean) As Boolean
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta
        Dim Motivo As String = "Activo = ?"
        Dim Actualizar As String = "UPDATE tb100MotivosDeIsencao SET " & Motivo & " WHERE CodigoMotivo = ?"

        comando.CommandText = Actualizar
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        ' Activo first, code second, in the order of the two placeholders in the statement.
        comando.Parameters.AddWithValue("?", Activo50)
        comando.Parameters.AddWithValue("?", If(CodigoMotivo50, ""))

        '  Executar a consulta
        leitor = comando.ExecuteReader()
        Dim linhasAfectadas As Integer = leitor.RecordsAffected
        ligacao.Close()
        If linhasAfectadas = 1 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Returns the CodigoMotivo of the first row whose Designacao equals the given name; with
    ''' duplicate names, the row the database yields first wins.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_NOME(Nome_do_motivo50 As String) As String
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta

        Dim Tudo As String = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao WHERE Designacao = ?"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(Nome_do_motivo50, ""))

        Try
        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        leitor.Read()

        ' If no row matched, GetString throws before returning, and the connection is still closed
        ' by Finally.
        Return leitor.GetString(0)
        Finally
            ligacao.Close()
        End Try
    End Function


    ''' <summary>
    ''' Reverse of BUSCAR_CODIGO_POR_NOME: returns the Designacao for a code, with the same
    ''' first-row and no-row behaviour.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO(Id_mOTIVO50 As String) As String
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta

        Dim Tudo As String = "SELECT Designacao FROM tb100MotivosDeIsencao WHERE CodigoMotivo = ?"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(Id_mOTIVO50, ""))

        Try
        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        leitor.Read()

        Return leitor.GetString(0)
        Finally
            ligacao.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the Designacao of the EhParanada row for a category code, or an empty string when
    ''' the category has no such row.
    ''' </summary>
    Public Function BUSCAR_MOTIVO_PADRAO_DA_CATEGORIA(Id_Categoria50 As String) As String
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta

        Dim campos As String = " WHERE CodigoCategoriaImposto = ? and EhParanada = True"
        Dim Tudo As String = "SELECT Designacao FROM tb100MotivosDeIsencao" & campos

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(Id_Categoria50, ""))

        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        Dim nomeDoMotivoPadrdao As String = ""
        ' Unlike the other single lookups, Read is checked here, so no match gives "" instead of
        ' an exception.
        If leitor.Read() Then
            nomeDoMotivoPadrdao = leitor.GetString(0)
        End If

        ligacao.Close()
        Return nomeDoMotivoPadrdao
    End Function


    ''' <summary>
    ''' Loads the reason whose code is the literal 'IVA', joined to its category for
    ''' Nome_da_Categoria; no parameters are used, and a missing row makes the column reads throw.
    ''' </summary>
    Public Function BUSCAR_MOTIVO_PADRAO_do_iva() As MotivoDeIsencao
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta

        Dim campos As String = "M.CodigoCategoriaImposto, M.CodigoMotivo, M.Designacao, M.DescricaoAGT, M.Lei, C.Designacao"
        ' Six columns, read back by ordinal 0 to 5; C.Designacao at position 5 becomes
        ' Nome_da_Categoria.
        Dim Tudo As String = "SELECT " & campos & " FROM tb100MotivosDeIsencao as M, tb100CategoriaImpostos as C" & " where M.CodigoCategoriaImposto = C.CodigoCategoriaImposto And M.CodigoMotivo = 'IVA'"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao

        Try
        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        leitor.Read()
        Dim motivo As New MotivoDeIsencao(Me.String_de_conexao_local80)
        motivo.CodigoCategoriaImposto = leitor(0)
        motivo.Codigo_motivo = leitor(1)
        motivo.Designacao1 = leitor(2)
        motivo.DescricaoCompleta = leitor(3)
        motivo.LeiConcernente = leitor(4)
        motivo.Nome_da_Categoria = leitor(5)

        Return motivo
        Finally
            ligacao.Close()
        End Try
    End Function


    ''' <summary>
    ''' Fills category, code, Designacao, DescricaoAGT, Lei and DescricaoSigenatica; the active,
    ''' excluded and category-name fields stay at their defaults.
    ''' </summary>
    Public Function BUSCAR_UM_MOTIVO_POR_NOME(Nome_do_motivo50 As String) As MotivoDeIsencao

        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta
        Dim campos As String = "CodigoCategoriaImposto, CodigoMotivo,"
        Dim campos1 As String = "Designacao, DescricaoAGT, Lei,"
        Dim campos2 As String = "DescricaoSigenatica"
        Dim campos3 As String = campos & campos1 & campos2

        ' Despite the method name, the match is on DescricaoAGT, not Designacao.
        Dim Tudo As String = "SELECT " & campos3 & " FROM tb100MotivosDeIsencao where DescricaoAGT = ?"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao
        comando.Parameters.AddWithValue("?", If(Nome_do_motivo50, ""))

        Try
        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        leitor.Read()
        Dim Motivo_Isencao As New MotivoDeIsencao(Me.String_de_conexao_local80)
        Motivo_Isencao.CodigoCategoriaImposto = leitor(0)
        Motivo_Isencao.Codigo_motivo = leitor(1)
        Motivo_Isencao.Designacao1 = leitor(2)
        Motivo_Isencao.DescricaoCompleta = leitor(3)
        Motivo_Isencao.LeiConcernente = leitor(4)
        Motivo_Isencao.NomeSigenatico = leitor(5)

        Return Motivo_Isencao
        Finally
            ligacao.Close()
        End Try
    End Function


    ''' <summary>
    ''' Lists every CodigoMotivo with no filter, including excluded, inactive and EhParanada rows,
    ''' in whatever order the database returns them.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS_AGT() As List(Of String)
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()

        '  Indicar a consulta
        Dim Tudo As String = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao

        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        Dim CodigosMotivos As New List(Of String)
        Do While leitor.Read
            Dim CodigoMotivo As String = leitor.GetString(0)
            CodigosMotivos.Add(CodigoMotivo)
        Loop
        ligacao.Close()
        Return CodigosMotivos
    End Function


    ''' <summary>
    ''' Returns DescricaoAGT texts only for rows that are not excluded and are active, in Numeracao
    ''' order; unlike LISTAR_TODOS, EhParanada rows are not filtered out here.
    ''' </summary>
    Public Function LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO() As List(Of String)
        Dim ligacao As New OleDb.OleDbConnection()
        Dim comando As New OleDb.OleDbCommand()
        Dim leitor As OleDb.OleDbDataReader

        ligacao.ConnectionString = Me.String_de_conexao_local80
        ligacao.Open()
        Dim Condicao As String

        Condicao = " where Excluido = False AND Activo = True"

        '  Indicar a consulta
        Dim Tudo As String = "SELECT DescricaoAGT FROM tb100MotivosDeIsencao" & Condicao & " ORDER BY Numeracao"

        comando.CommandText = Tudo
        comando.CommandType = CommandType.Text
        comando.Connection = ligacao

        '  Executar a consulta
        leitor = comando.ExecuteReader()

        '  Ler resultados da consulta
        Dim DescricoesCompletasDosMotivosDeIsencao As New List(Of String)
        Do While leitor.Read
            Dim DescricoesCompletasDosMotivoDeIsencao As String = leitor.GetString(0)
            DescricoesCompletasDosMotivosDeIsencao.Add(DescricoesCompletasDosMotivoDeIsencao)
        Loop
        ligacao.Close()
        Return DescricoesCompletasDosMotivosDeIsencao
    End Function


End Class
