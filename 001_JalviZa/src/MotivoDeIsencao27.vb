' Loads and saves tax exemption reasons held in the tb100MotivosDeIsencao table through OLE DB,
' sometimes joined with tb100CategoriaImpostos to get the category name. Each method opens its own
' connection, runs one SQL command, copies the columns it read into a MotivoDeIsencao27 or a list,
' and closes the connection. Instance methods use the connection string given to the constructor.
' Every object built here gets that same string, so a loaded reason can run further queries.
' Lookups read only the first matching row, and updates report success only when exactly one row
' changed.
Imports System.Data.OleDb
Public Class MotivoDeIsencao27
    'O motivo de isenção é tabem chamado de descrição categorica 

    Property NumeroGrupo As Integer 'Armazena já o numero necessário para o relatório do Saft

    Property CodigoCategoriaImposto As String 'Id_do_Regime_de_Iva 

    ''' <summary>
    ''' Key used by the WHERE clauses of the lookups and both updates; its values come from the
    ''' CodigoMotivo column.
    ''' </summary>
    Property Codigo_motivo As String

    ''' <summary>
    ''' Maps the Designacao column, which BUSCAR_CODIGO_POR_NOME and BUSCAR_NOME_POR_CODIGO search
    ''' and return.
    ''' </summary>
    Property Designacao1 As String
    ''' <summary>
    ''' Maps the DescricaoAGT column; this is the text listed by
    ''' LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO and matched by BUSCAR_UM_MOTIVO_POR_NOME
    ''' and BUSCAR_E_ESCREVER_CODIGO_MOTIVO.
    ''' </summary>
    Property DescricaoCompleta As String

    'CATEGORIA IMPOSTO BD -tabela
    Property Nome_da_Categoria As String
    ''' <summary>
    ''' Maps the Lei column.
    ''' </summary>
    Property LeiConcernente As String
    Property RegimeDoIva As String
    ''' <summary>
    ''' Maps DescricaoSigenatica; only LISTAR_TODOS and BUSCAR_UM_MOTIVO_POR_NOME fill it.
    ''' </summary>
    Property NomeSigenatico As String


    Property Excluido As Boolean


    ''' <summary>
    ''' Display text derived from Esta_Activo, set only in LISTAR_TODOS; objects from other loaders
    ''' keep Nothing here.
    ''' </summary>
    Property Estado1 As String

    Property Esta_Activo As Boolean

    ''' <summary>
    ''' Set once by the constructor; each instance method opens a fresh connection with it.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    Sub New(String_de_conexao_local50 As String)

        Me.String_de_conexao_local80 = String_de_conexao_local50

    End Sub

    ''' <summary>
    ''' Returns all rows not marked as a category default, including excluded and inactive ones, in
    ''' Numeracao order.
    ''' </summary>
    Function LISTAR_TODOS() As List(Of MotivoDeIsencao27)

        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        ' StCodigos1 ends with a comma, so the plain concatenation below gives one valid column
        ' list. The indexes 0 to 9 in the loop follow this exact order, so any column added or
        ' moved must be matched there.
        Dim StCodigos1 = "NumeracaoDoGrupo, CodigoCategoriaImposto, CodigoMotivo, Designacao, DescricaoAGT, RegimeDoIVA,"
        Dim StCodigos2 = "DescricaoSigenatica, Lei, Excluido, Activo"
        Dim StCodigos3 = StCodigos1 + StCodigos2
        ' Rows with EhParanada = True are the per-category defaults read by
        ' BUSCAR_MOTIVO_PADRAO_DA_CATEGORIA, so they stay out of this list.
        Dim PARAMETROS2 = " where EhParanada = False"

        Dim Query = "SELECT " & StCodigos3 & " FROM tb100MotivosDeIsencao" & PARAMETROS2 & " ORDER BY Numeracao"

        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        Leitor = CM.ExecuteReader()


        Dim ListaMotivos As List(Of MotivoDeIsencao27)
        ListaMotivos = New List(Of MotivoDeIsencao27)

        While Leitor.Read
            Dim Motivo1 As New MotivoDeIsencao27(String_de_conexao_local80)

            ' Leitor.Item returns an Object that is converted implicitly to the property type, so
            ' these columns must hold non-null values of a compatible type.
            Motivo1.NumeroGrupo = Leitor.Item(0)

            Motivo1.CodigoCategoriaImposto = Leitor.Item(1)


            Motivo1.Codigo_motivo = Leitor.Item(2)
            Motivo1.Designacao1 = Leitor.Item(3)
            Motivo1.DescricaoCompleta = Leitor.Item(4)

            Motivo1.RegimeDoIva = Leitor.Item(5)
            Motivo1.NomeSigenatico = Leitor.Item(6)
            Motivo1.LeiConcernente = Leitor.Item(7)

            Motivo1.Excluido = Leitor.Item(8)
            Motivo1.Esta_Activo = Leitor.Item(9)
            'STATUS 

            If (Motivo1.Esta_Activo) Then

                ' Example: a row whose Activo is True gets Estado1 = "Activado", and one with
                ' False gets "Desactivado".
                Motivo1.Estado1 = "Activado"

            Else

                Motivo1.Estado1 = "Desactivado"

            End If

            ListaMotivos.Add(Motivo1)


        End While
        ' The reader is consumed fully before the connection is closed, because closing the
        ' connection ends the reader.
        C.Close()
        Return ListaMotivos

    End Function

    '------------------------------------------------------------------------------------------

    'retorna uma designacao(nome) 
    Public Shared Function BUSCAR_UM_MOTIVO_POR_CODIGO(St50 As String, Codigo_do_Motivo50 As String) As MotivoDeIsencao27

        ' Shared, so it takes the connection string St50 instead of an instance's. It joins to
        ' tb100CategoriaImpostos to also fill Nome_da_Categoria.
        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = St50
        C.Open()
        Dim Leitor As OleDbDataReader

        Dim StCodigos1 = "M.CodigoCategoriaImposto, M.CodigoMotivo,"
        Dim StCodigos2 = "M.Designacao, M.DescricaoAGT, M.Lei, M.Activo,"
        Dim StCodigos3 = "C.Designacao"

        ' The pieces end with commas, so the joined text is a single list of seven columns that
        ' matches indexes 0 to 6 below.
        Dim StCodigos = StCodigos1 + StCodigos2 + StCodigos3

        Dim StTabelas1 = "tb100MotivosDeIsencao as M, tb100CategoriaImpostos as C"

        ' An implicit inner join, so a reason whose CodigoCategoriaImposto has no row in
        ' tb100CategoriaImpostos is not returned.
        Dim St3 As String = " where M.CodigoCategoriaImposto = C.CodigoCategoriaImposto"
        ' OLE DB binds ? markers by position in the order parameters are added; the parameter name
        ' given below is only a label.
        Dim St4 As String = " And M.CodigoMotivo = ?"
        Dim St7 As String = ""
        Dim St6 As String = St3 + St4 + St7

        Dim Query As String = "SELECT " & StCodigos & " FROM " & StTabelas1 & St6 & ""

        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        ' A Nothing code becomes an empty string, so the command always gets a value; an empty
        ' code then simply matches no row.
        CM.Parameters.AddWithValue("@CodigoMotivo", If(Codigo_do_Motivo50, ""))
        Leitor = CM.ExecuteReader()

        Try
        ' The Boolean from Read is not checked. With no matching row, reading Item(0) throws, and
        ' the Finally still closes the connection.
        Leitor.Read()

        Dim MotivoDeIsencao1 As New MotivoDeIsencao27(St50)


        MotivoDeIsencao1.CodigoCategoriaImposto = Leitor.Item(0)
        MotivoDeIsencao1.Codigo_motivo = Leitor.Item(1)
        MotivoDeIsencao1.Designacao1 = Leitor.Item(2)
        MotivoDeIsencao1.DescricaoCompleta = Leitor.Item(3)
        MotivoDeIsencao1.LeiConcernente = Leitor.Item(4)
        MotivoDeIsencao1.Esta_Activo = Leitor.Item(5)
        ' Index 6 is C.Designacao, the category's name, and not the reason's own designation at
        ' index 2.
        MotivoDeIsencao1.Nome_da_Categoria = Leitor.Item(6)

        Return MotivoDeIsencao1
        Finally
            C.Close()
        End Try
    End Function
    '----------------------------------------------------------------------------------------------

    Public Shared Function ADICIONAR(Designacao50 As String, Descricao50 As String, CodigoMotivo50 As String) As String
        ' Adds nothing to the database. It only shows the message and returns the fixed text
        ' "Vazio", whatever arguments it gets.
        MessageBox.Show("Nesta versão não é possível adicionar novo")
        Return "Vazio"
    End Function

    ''' <summary>
    ''' Updates designation, AGT description and active flag of the row with the given code. It
    ''' returns True only when exactly one row changed.
    ''' </summary>
    Public Function Actualiar(CodigoMotivo50 As String, Designacao50 As String, Descricao50 As String, Activo50 As Boolean) As Boolean

        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        'Juntar os parametros 
        Dim str1 = "Designacao = ?, DescricaoAGT = ?, Activo = " & Activo50 & ""
        'Condições
        Dim whr = ""
        ' whr is empty, so str3 equals str1. Activo50 is put into the SQL as the text True or
        ' False rather than bound, which leaves three ? markers, for Designacao, DescricaoAGT and
        ' CodigoMotivo in that order.
        Dim str3 = str1 + whr
        'Condições=========================================================================

        Dim Query = "UPDATE tb100MotivosDeIsencao SET " & str3 & " WHERE CodigoMotivo = ?"

        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        ' These three parameters must be added in the same order as the ? markers in Query,
        ' because OLE DB matches them by position.
        CM.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        CM.Parameters.AddWithValue("@DescricaoAGT", If(Descricao50, ""))
        CM.Parameters.AddWithValue("@CodigoMotivo", If(CodigoMotivo50, ""))
        ' The UPDATE runs through ExecuteReader, and RecordsAffected on the returned reader gives
        ' the number of changed rows.
        Leitor = CM.ExecuteReader()

        Dim Resultado As Integer = Leitor.RecordsAffected

        C.Close()
        ' Example: an unknown code changes 0 rows and gives False. Two rows sharing a code change
        ' 2 rows and also give False, even though both were updated.
        If Resultado = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Changes only the Activo flag of the rows with the given code, with the same
    ''' text-concatenated Boolean and exactly-one-row rule as Actualiar.
    ''' </summary>
    Public Function ACTUALIZAR_OU_DESACTIVAR(CodigoMotivo50 As String, Activo50 As Boolean) As Boolean
        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        'Juntar os parametros 
        Dim str1 = "Activo = " & Activo50 & ""

        Dim Query = "UPDATE tb100MotivosDeIsencao SET " & str1 & " WHERE CodigoMotivo = ?"

        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        CM.Parameters.AddWithValue("@CodigoMotivo", If(CodigoMotivo50, ""))
        Leitor = CM.ExecuteReader()

        Dim Resultado As Integer = Leitor.RecordsAffected

        C.Close()
        If Resultado = 1 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Searches by the Designacao column and returns the CodigoMotivo of the first matching row.
    ''' </summary>
    Public Function BUSCAR_CODIGO_POR_NOME(Nome_do_motivo50 As String) As String
        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        'Os campos Que buscamos
        Dim strCampos = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao WHERE Designacao = ?"


        CM.CommandText = strCampos
        CM.CommandType = CommandType.Text
        CM.Connection = C
        CM.Parameters.AddWithValue("@Designacao", If(Nome_do_motivo50, ""))
        Leitor = CM.ExecuteReader()

        Leitor.Read()

        Dim CODIGO_DO_MOTIVO_DE_ISENCAO As String
        ' GetString needs a text value; with no matching row, the read position is invalid and
        ' this call throws.
        CODIGO_DO_MOTIVO_DE_ISENCAO = Leitor.GetString(0)

        C.Close()
        Return CODIGO_DO_MOTIVO_DE_ISENCAO
    End Function

    ''' <summary>
    ''' The reverse of BUSCAR_CODIGO_POR_NOME: it maps a code to its Designacao, and the Finally
    ''' closes the connection even when GetString throws.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO(Id_mOTIVO50 As String) As String
        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        'Os campos Que buscamos
        Dim strCampos = "SELECT Designacao FROM tb100MotivosDeIsencao WHERE CodigoMotivo = ?"


        CM.CommandText = strCampos
        CM.CommandType = CommandType.Text
        CM.Connection = C
        CM.Parameters.AddWithValue("@CodigoMotivo", If(Id_mOTIVO50, ""))
        Leitor = CM.ExecuteReader()

        Try
        Leitor.Read()


        Return Leitor.GetString(0)
        Finally
            C.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the Designacao of the row flagged EhParanada = True for the given category, which is
    ''' the row LISTAR_TODOS leaves out.
    ''' </summary>
    Public Function BUSCAR_MOTIVO_PADRAO_DA_CATEGORIA(Id_Categoria50 As String) As String


        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader

        'Condições
        '----------------------------------------------------------
        Dim PARAMETROS = " WHERE CodigoCategoriaImposto = ? and EhParanada = True"

        'STRING REALTIVO AOS CAMPOS QUE QUEREMOS OBTER =====================================================
        Dim StCodigos = "SELECT Designacao FROM tb100MotivosDeIsencao"

        CM.CommandText = StCodigos & PARAMETROS
        CM.CommandType = CommandType.Text
        CM.Connection = C
        CM.Parameters.AddWithValue("@CodigoCategoriaImposto", If(Id_Categoria50, ""))
        Leitor = CM.ExecuteReader()
        Leitor.Read()

        'Vai buscar os códigos seleccionados
        Dim MotivoPadrao As String

        MotivoPadrao = Leitor.GetString(0)

        C.Close()

        Return MotivoPadrao
    End Function

    ''' <summary>
    ''' Always looks up the fixed code 'IVA', joined to its category. Esta_Activo is not read, so it
    ''' stays False on the result.
    ''' </summary>
    Public Function BUSCAR_MOTIVO_PADRAO_do_iva() As MotivoDeIsencao27


        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        'Os campos Que buscamos
        Dim StCodigos = "M.CodigoCategoriaImposto, M.CodigoMotivo, M.Designacao, M.DescricaoAGT, M.Lei, C.Designacao"
        Dim Query = "SELECT " & StCodigos & " FROM tb100MotivosDeIsencao as M, tb100CategoriaImpostos as C where M.CodigoCategoriaImposto = C.CodigoCategoriaImposto And M.CodigoMotivo = 'IVA'"

        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        Leitor = CM.ExecuteReader()
        Leitor.Read()

        Dim MotivoDeIsencao1 As New MotivoDeIsencao27(String_de_conexao_local80)

        MotivoDeIsencao1.CodigoCategoriaImposto = Leitor.Item(0)
        MotivoDeIsencao1.Codigo_motivo = Leitor.Item(1)
        MotivoDeIsencao1.Designacao1 = Leitor.Item(2)
        MotivoDeIsencao1.DescricaoCompleta = Leitor.Item(3)
        MotivoDeIsencao1.LeiConcernente = Leitor.Item(4)
        MotivoDeIsencao1.Nome_da_Categoria = Leitor.Item(5)

        C.Close()

        Return MotivoDeIsencao1
    End Function

    ''' <summary>
    ''' Matches on DescricaoAGT, the text shown by
    ''' LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO, so a chosen entry from that list can be
    ''' turned back into a full object.
    ''' </summary>
    Public Function BUSCAR_UM_MOTIVO_POR_NOME(Nome_do_motivo50 As String) As MotivoDeIsencao27

        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        'Os campos Que buscamos
        Dim StCodigos1 = "CodigoCategoriaImposto, CodigoMotivo,"
        Dim StCodigos2 = "Designacao, DescricaoAGT, Lei,"
        Dim StCodigos3 = "DescricaoSigenatica"

        ' The concatenation relies on the trailing commas in StCodigos1 and StCodigos2 to give six
        ' columns, read by indexes 0 to 5.
        Dim StCodigos = StCodigos1 + StCodigos2 + StCodigos3
        Dim Query = "SELECT " & StCodigos & " FROM tb100MotivosDeIsencao where DescricaoAGT = ?"


        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        CM.Parameters.AddWithValue("@DescricaoAGT", If(Nome_do_motivo50, ""))
        Leitor = CM.ExecuteReader()
        Leitor.Read()

        Dim MotivoDeIsencao1 As New MotivoDeIsencao27(String_de_conexao_local80)


        MotivoDeIsencao1.CodigoCategoriaImposto = Leitor.Item(0)
        MotivoDeIsencao1.Codigo_motivo = Leitor.Item(1)
        MotivoDeIsencao1.Designacao1 = Leitor.Item(2)
        MotivoDeIsencao1.DescricaoCompleta = Leitor.Item(3)
        MotivoDeIsencao1.LeiConcernente = Leitor.Item(4)
        MotivoDeIsencao1.NomeSigenatico = Leitor.Item(5)

        C.Close()

        Return MotivoDeIsencao1

    End Function

    ''' <summary>
    ''' Returns every CodigoMotivo with no filter and no ORDER BY, so the order is whatever the
    ''' database returns.
    ''' </summary>
    Public Function LISTAR_TODOS_CODIGOS_AGT() As List(Of String)

        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader


        Dim StCodigos = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao"

        CM.CommandText = StCodigos
        CM.CommandType = CommandType.Text
        CM.Connection = C
        Leitor = CM.ExecuteReader()
        'Onde armazenamos os resultados da pesquisa 
        Dim Lista As List(Of String)
        Lista = New List(Of String)


        While Leitor.Read()

            Dim CodigoS As String
            CodigoS = Leitor.GetString(0)

            Lista.Add(CodigoS)


        End While
        C.Close()
        Return Lista
    End Function

    Public Function LISTAR_DESCRICOES_COMPLETAS_DOS_MOTIVOS_DE_ISENCAO() As List(Of String)

        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = String_de_conexao_local80
        C.Open()
        Dim Leitor As OleDbDataReader

        ' Keeps only rows that are not excluded and are active, and leaves out the row with code
        ' 'M02' by name.
        Dim PARAMETROS2 = " where Excluido = False AND Activo = True and CodigoMotivo <> 'M02'"

        Dim Query = "SELECT DescricaoAGT FROM tb100MotivosDeIsencao" & PARAMETROS2 & " ORDER BY Numeracao"

        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        Leitor = CM.ExecuteReader()

        Dim NOMES_MOTIVOS As List(Of String)
        NOMES_MOTIVOS = New List(Of String)

        While Leitor.Read
            Dim NomeMotivo As String

            NomeMotivo = Leitor.GetString(0)

            NOMES_MOTIVOS.Add(NomeMotivo)

        End While
        C.Close()
        Return NOMES_MOTIVOS
    End Function

    ''' <summary>
    ''' Shared: it takes the text currently in ComboMotivo50, finds the CodigoMotivo whose
    ''' DescricaoAGT equals it, and writes that code into Rodape50.
    ''' </summary>
    Public Shared Sub BUSCAR_E_ESCREVER_CODIGO_MOTIVO(St50 As String, ComboMotivo50 As ComboBox,
                                               Rodape50 As ToolStripStatusLabel)

        Dim C As OleDbConnection = New OleDbConnection()
        Dim CM As OleDbCommand = New OleDbCommand()

        C.ConnectionString = St50
        C.Open()
        Dim Leitor As OleDbDataReader


        'Os campos Que buscamos
        Dim Query = "SELECT CodigoMotivo FROM tb100MotivosDeIsencao WHERE DescricaoAGT = ?"


        CM.CommandText = Query
        CM.CommandType = CommandType.Text
        CM.Connection = C
        CM.Parameters.AddWithValue("@DescricaoAGT", If(ComboMotivo50.Text, ""))
        Leitor = CM.ExecuteReader()

        Dim CODIGO_DO_MOTIVO_DE_ISENCAO As String
        Try
        Leitor.Read()

        ' If the combo text matches no row, this throws after the Finally has closed the
        ' connection, and the label is left unchanged.
        CODIGO_DO_MOTIVO_DE_ISENCAO = Leitor.GetString(0)

        Finally
            C.Close()
        End Try
        'apresenta o código
        Rodape50.Text = CODIGO_DO_MOTIVO_DE_ISENCAO
    End Sub

End Class
