' Reads and changes the rows of tb100SerieDeDocumentos through OLE DB. Each method opens its own
' connection from the string given to the constructor, runs one command with positional ?
' parameters, and closes the connection before returning. Three flags drive the row life cycle:
' EhPadrao marks the default per OrigemDoDocumento, Excluido marks a row as deleted while keeping
' it, and EstaDepreciado marks it discontinued. ADICIONAR33 inserts a row and then calls
' PADRONIZAR_UMA_SERIE, which must clear the defaults of that origin before it sets the new one.
' The listing methods query only codes and rebuild each object through BUSCAR_UMA_SERIE, which
' also counts the linked rows in tb100TiposDocAGT.
Imports System.Data.OleDb
Imports Torvalor
Public Class SerieDeDocumento
    ''' <summary>
    ''' Row key used by ACTUALIZAR1 and by the duplicate checks that exclude one row. On insert it
    ''' takes the value from Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO.
    ''' </summary>
    Public Property Numeracao As Integer
    Public Property Codigo_Serie As String
    Public Property Comentarios As String
    Public Property Periodicidade As Integer
    Public Property Foi_excluido As Boolean
    Public Property Data_Inicio As Date
    Public Property Data_Fim As Date
    Public Property Modo_de_uso As String
    Public Property Foi_descontinuado As Boolean
    ''' <summary>
    ''' Filled only by BUSCAR_UMA_SERIE with the number of tb100TiposDocAGT rows that name this code
    ''' in any of their three series columns.
    ''' </summary>
    Public Property Ligacoes As Integer
    ''' <summary>
    ''' Set only by the constructor. Every method builds its connections from it, and every helper
    ''' object created here receives the same string.
    ''' </summary>
    Private Property String_de_conexao_local80 As String

    ''' <summary>
    ''' Opens no connection. Each method opens and closes its own, so the object holds no database
    ''' state between calls.
    ''' </summary>
    Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    ''' <summary>
    ''' Unlike EXISTE_UMA_SERIE_PADRAO_EM_DIA23, this query does not filter Excluido or
    ''' EstaDepreciado, so a default that was discontinued or excluded is still returned here. If
    ''' several rows match, the first one read is returned.
    ''' </summary>
    Public Function BUSCAR_NOME_DASERIE_PADRAO23(Origem_P_ou_I_ou_M As String) As String
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE EhPadrao = True AND OrigemDoDocumento = ?"
        Dim SQL As String = "SELECT CodigoSerie FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' Nothing is sent as an empty string, so the parameter always has a value. If no row is
        ' both default and of this origin, Nothing is returned. Each origin keeps the default set
        ' for it by PADRONIZAR_UMA_SERIE, so an origin with none finds no row.
        Comando.Parameters.AddWithValue("?", If(Origem_P_ou_I_ou_M, ""))
        Leitura = Comando.ExecuteReader
        If Not Leitura.Read() Then
            Ligacao.Close()
            Return Nothing
        End If
        Dim Serie As String
        Serie = Leitura.GetString(0)
        Ligacao.Close()
        Return Serie
    End Function

    Public Function EXISTE_UMA_SERIE_PADRAO_EM_DIA23(Origem_P_ou_I_ou_M As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        ' Excluded rows are filtered too, so a default series marked Excluido does not count here.
        Dim SQL_Condicao As String = " WHERE EhPadrao = True AND Excluido = False AND EstaDepreciado = False AND OrigemDoDocumento = ?"
        Dim SQL As String = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Origem_P_ou_I_ou_M, ""))
        Leitura = Comando.ExecuteReader
        ' COUNT always yields exactly one row, even when nothing matches, so the result of Read
        ' need not be checked and GetInt32(0) reads 0 in that case.
        Leitura.Read()
        Dim Serie As Integer
        Serie = Leitura.GetInt32(0)
        Ligacao.Close()
        Return Serie > 0
    End Function

    ''' <summary>
    ''' True when any row has this code, whatever its Excluido or EstaDepreciado flags. This is the
    ''' logical inverse of ESTA_SERIE_AINDA_NAO_EXISTE.
    ''' </summary>
    Public Function ESTA_SERIE_ESTA_NA_BD(Serie50 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ?"
        Dim SQL As String = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Serie As Integer
        Serie = Leitura.GetInt32(0)
        Ligacao.Close()
        Return Serie > 0
    End Function

    ''' <summary>
    ''' Marks the code as discontinued and leaves the row in place. The Boolean results are
    ''' converted to the declared String return type, so callers receive "True" or "False".
    ''' </summary>
    Public Function DESCONTINUAR_UMA_SERIE(Codigo_serie50 As String) As String

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ?"
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET EstaDepreciado = True" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Codigo_serie50, ""))
        Leitura = Comando.ExecuteReader
        Ligacao.Close()

        ' The TiposDeDocumentos step runs only when exactly one row was updated. An unknown code
        ' (0 rows) or a duplicated code (2 rows) returns False without touching tb100TiposDocAGT.
        Dim RecordAffctado As Integer = Leitura.RecordsAffected
        If RecordAffctado = 1 Then
            Dim TDZ As New TiposDeDocumentos(String_de_conexao_local80)
            ' Whatever this call returns becomes the overall result. If it fails, the series row
            ' stays marked EstaDepreciado, because the update above has already run.
            Dim Vou_descontinuar_todos_documentos_da_tabela_TDZ As Boolean = TDZ.DEPRECIAR_SERIE_ACTUAL_DE_TODOS_DOCUMENTO
            If Vou_descontinuar_todos_documentos_da_tabela_TDZ = True Then
                Return True
            Else
                MessageBox.Show("Não foi possível apagas todas as séries na tabela Tipos de Documentos")
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Discontinues every row whose code is not '0' and returns how many rows the update touched.
    ''' Unlike DESCONTINUAR_UMA_SERIE, it makes no TiposDeDocumentos call.
    ''' </summary>
    Public Function DESCONTINUAR_TUDO23() As Integer

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie <> '0'"
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET EstaDepreciado = True" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitura = Comando.ExecuteReader
        Ligacao.Close()

        Return Leitura.RecordsAffected

    End Function

    ''' <summary>
    ''' Reads Designacao, a column the two insert methods never set. The Finally closes the
    ''' connection even when Read finds no row and GetString throws.
    ''' </summary>
    Public Function BUSCAR_NOME_POR_CODIGO(CodigoDaSerie50 As String) As String
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL As String = "SELECT Designacao FROM tb100SerieDeDocumentos WHERE CodigoSerie = ?"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoDaSerie50, ""))
        Leitura = Comando.ExecuteReader
        Dim Nome As String
        Try
            Leitura.Read()
            Nome = Leitura.GetString(0)
        Finally
            Ligacao.Close()
        End Try
        Return Nome
    End Function

    ''' <summary>
    ''' Tries year-plus-suffix codes for i = 1, 2, 3 and so on, with the suffix taken from
    ''' Torvalor.Converter.DE_NUMERO_PARA_LETRA(i). The loop returns the first code that
    ''' ESTA_SERIE_AINDA_NAO_EXISTE reports as free. Each attempt opens one database connection, and
    ''' the loop only stops once a free code is found.
    ''' </summary>
    Public Function BUSCAR_SUGESTAO_DE_SERIE(AnoActual50 As Integer) As String

        Dim Gerando As Boolean = True
        Dim i As Integer = 1
        ' The Integer is converted to its digits as a string. This start value is always replaced
        ' before return, because the loop exits only after assigning a free code.
        Dim Sugestao As String = AnoActual50
        While Gerando = True
            Dim Converter_numero_em_letra As String = Torvalor.Converter.DE_NUMERO_PARA_LETRA(i)
            Dim Serie_sugerida As String = AnoActual50 & Converter_numero_em_letra
            Dim Esta_serie_ainda_nao_existe_na_base_de_dados As Boolean = Me.ESTA_SERIE_AINDA_NAO_EXISTE(Serie_sugerida)
            If Esta_serie_ainda_nao_existe_na_base_de_dados = True Then
                Sugestao = Serie_sugerida
                Gerando = False
            End If
            i = i + 1
        End While

        Return Sugestao
    End Function

    ''' <summary>
    ''' Inserts a series with the given dates and makes it the default of its origin. The existence
    ''' check and the stored code both apply the same "F" prefix rule, so they always test and
    ''' insert the same string.
    ''' </summary>
    Public Function ADICIONAR33(Designacao50 As String, Comentario50 As String, Periodicidade50 As Integer, DataInicio50 As Date, DataFim50 As Date, Modo_de_Uso50 As String, Origem_P_ou_M_I50 As Char) As Boolean
        Dim SRDZ As New SerieDeDocumento(String_de_conexao_local80)
        Dim Esta_serie_ainda_nao_existe_na_base_de_dados As Boolean = SRDZ.ESTA_SERIE_AINDA_NAO_EXISTE(If(UCase(Modo_de_Uso50) = "FORMAÇÃO", "F" & Designacao50, Designacao50))
        If Esta_serie_ainda_nao_existe_na_base_de_dados = True Then

            ' Numeracao is computed before the insert and concatenated into the SQL as a literal
            ' number.
            Dim Numeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb100SerieDeDocumentos", "Numeracao")

            Dim CodigoSerie_par_o_Codigo_Serie_da_tabela As String = Designacao50
            ' UCase makes this check case-insensitive, so "Formação" and "FORMAÇÃO" both store the
            ' code with an "F" prefix. For example, Designacao50 "2024A" is stored as "F2024A",
            ' and the existence check above ran on that prefixed "F2024A" as well.
            If UCase(Modo_de_Uso50) = "FORMAÇÃO" Then
                CodigoSerie_par_o_Codigo_Serie_da_tabela = "F" & Designacao50
            End If

            Dim Ligacao As New OleDbConnection
            Dim Comando As New OleDbCommand
            Ligacao.ConnectionString = String_de_conexao_local80
            Ligacao.Open()
            Dim Leitura As OleDbDataReader
            Dim CAMPOS As String = "Numeracao, CodigoSerie, Comentario, Excluido, Periodicidade, DataInicio, DataFim, ModoDeUso, EstaDepreciado, OrigemDoDocumento"
            Dim VALORES_CAMPO1 As String = Numeracao & ", ?, ?, False, "
            ' Periodicidade and both dates are joined into the SQL text rather than passed as
            ' parameters. Each Date is turned into text by Visual Basic's String conversion for
            ' the current culture, and that text is then quoted.
            Dim VALORES_CAMPO2 As String = Periodicidade50 & ",'" & DataInicio50 & "', '" & DataFim50 & "', ?, False, ?"
            Dim VALORES As String = VALORES_CAMPO1 & VALORES_CAMPO2
            Dim SQL As String = "INSERT INTO tb100SerieDeDocumentos (" & CAMPOS & ") VALUES (" & VALORES & ")"
            Comando.CommandText = SQL
            Comando.CommandType = CommandType.Text
            Comando.Connection = Ligacao
            ' OLE DB binds ? placeholders by position, not by name. These four additions must stay
            ' in the same order as the ? marks in VALORES: CodigoSerie, Comentario, ModoDeUso,
            ' OrigemDoDocumento.
            Comando.Parameters.AddWithValue("?", If(CodigoSerie_par_o_Codigo_Serie_da_tabela, ""))
            Comando.Parameters.AddWithValue("?", If(Comentario50, ""))
            Comando.Parameters.AddWithValue("?", If(Modo_de_Uso50, ""))
            ' The Char origin becomes a one-character string, the same form the origin filters in
            ' the read methods compare against.
            Comando.Parameters.AddWithValue("?", CStr(Origem_P_ou_M_I50))
            Leitura = Comando.ExecuteReader
            Ligacao.Close()

            ' A newly added series always becomes the default. PADRONIZAR_UMA_SERIE first clears
            ' EhPadrao on the rows of its origin, so the previous default of that origin loses it. The value
            ' returned reflects only this step, since the insert result is not checked.
            Dim Vou_definir_esta_como_padrao As Boolean = PADRONIZAR_UMA_SERIE(CodigoSerie_par_o_Codigo_Serie_da_tabela)
            If Vou_definir_esta_como_padrao = True Then
                Return True
            Else
                Return False
            End If
        Else
            MessageBox.Show("Esta série já existe!", Programador.Nome_do_Aplicativo, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds a code from the current year, the new Numeracao and the origin letter, inserts it
    ''' dated from today, and returns the code. Unlike ADICIONAR33, it does not make the new row the
    ''' default.
    ''' </summary>
    Public Function GERAR_E_ADICIONAR_UMA_SERIE(Comentario50 As String, Periodicidade50 As Integer, Origem_P_ou_M_I50 As Char, ModoDeUsoDoJalnevan50 As String) As String

        Dim SRDZ As New SerieDeDocumento(String_de_conexao_local80)

        Dim DataInicio50 As Date = Now.Date
        ' AddMonths keeps the day of the month but clamps it to the month's length. For example, a
        ' start of 31 January with Periodicidade50 = 1 gives 28 or 29 February; with 0 the end
        ' date equals the start date.
        Dim DataFim50 As Date = DataInicio50.AddMonths(Periodicidade50)

        Dim Numeracao_que_sera_usada As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb100SerieDeDocumentos", "Numeracao")
        ' The candidate code is the current year followed by the new Numeracao, passed through the
        ' Converter helper with length 2.
        ' The origin letter is always appended, so a year-and-number code already taken is not
        ' inserted again. The suffixed code is not checked before the insert.
        Dim Serie_a_atribuir As String = Now.Year & Torvalor.Converter.Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(Numeracao_que_sera_usada, 2) & Origem_P_ou_M_I50

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim CAMPOS1 As String = "Numeracao, CodigoSerie, Comentario, Excluido, Periodicidade,"
        Dim CAMPOS2 As String = "DataInicio, DataFim, ModoDeUso, EstaDepreciado, OrigemDoDocumento"
        ' CAMPOS1 ends with a comma and CAMPOS2 starts with a column name, so the two join into
        ' one valid column list without an added separator.
        Dim CAMPOS As String = CAMPOS1 & CAMPOS2
        Dim VALORES_CAMPO1 As String = Numeracao_que_sera_usada & ", ?, ?, False,"
        Dim VALORES_CAMPO2 As String = Periodicidade50 & ",'" & DataInicio50 & "', '" & DataFim50 & "', ?, False, ?"
        Dim VALORES As String = VALORES_CAMPO1 & VALORES_CAMPO2
        Dim SQL As String = "INSERT INTO tb100SerieDeDocumentos (" & CAMPOS & ") VALUES (" & VALORES & ")"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' Same positional order as in ADICIONAR33: code, comment, mode of use, origin. Here the
        ' mode of use comes from ModoDeUsoDoJalnevan50.
        Comando.Parameters.AddWithValue("?", If(Serie_a_atribuir, ""))
        Comando.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando.Parameters.AddWithValue("?", If(ModoDeUsoDoJalnevan50, ""))
        Comando.Parameters.AddWithValue("?", CStr(Origem_P_ou_M_I50))
        Leitura = Comando.ExecuteReader
        Ligacao.Close()

        Return Serie_a_atribuir
    End Function

    ''' <summary>
    ''' Rewrites the code, comment, periodicity, dates and mode of use of the row found by
    ''' Numeracao, so it can rename a series. It does not check for duplicates itself;
    ''' UMA_SERIE_COMO_ESTA_NAO_EXISTE gives that check while skipping the row's own Numeracao.
    ''' </summary>
    Public Function ACTUALIZAR1(Numeracao50 As Integer, Codigo_e_Nome_Serie50 As String, Comentario50 As String, Periodicidade50 As Integer,
                               DataInicio50 As Date, DataFim50 As Date, Modo_de_Uso50 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader

        Dim Campo1 As String = "CodigoSerie = ?, Comentario = ?,"
        Dim Campo2 As String = "Periodicidade = " & Periodicidade50 & ", DataInicio = '" & DataInicio50 & "',"
        Dim Campo3 As String = "DataFim = '" & DataFim50 & "', ModoDeUso = ?"
        Dim Campos As String = Campo1 & Campo2 & Campo3

        ' Numeracao50 is inserted into the SQL as a number, so only the three ? marks in Campo1
        ' and Campo3 take parameters.
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET " & Campos & " WHERE Numeracao = " & Numeracao50 & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' These three parameters bind in the order of the ? marks: CodigoSerie, Comentario,
        ' ModoDeUso.
        Comando.Parameters.AddWithValue("?", If(Codigo_e_Nome_Serie50, ""))
        Comando.Parameters.AddWithValue("?", If(Comentario50, ""))
        Comando.Parameters.AddWithValue("?", If(Modo_de_Uso50, ""))
        Leitura = Comando.ExecuteReader
        Dim Record_affected As Integer = Leitura.RecordsAffected
        Ligacao.Close()
        ' True only when exactly one row had this Numeracao.
        If Record_affected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Has no WHERE clause, so it clears EhPadrao on every row of every origin. It returns True
    ''' whatever the number of rows affected.
    ''' </summary>
    Public Function DESPADRONIZAR_TODAS_SERIES() As Boolean

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader

        Dim SQL_Condicao As String = "EhPadrao = False"
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET " & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Leitura = Comando.ExecuteReader
        Dim RecordAffected As Integer = Leitura.RecordsAffected
        Ligacao.Close()
        Return True

    End Function

    ''' <summary>
    ''' Clears the default only within the origin of the given code. The subquery looks up that
    ''' code's OrigemDoDocumento, and every row sharing that origin loses EhPadrao.
    ''' </summary>
    Private Function DESPADRONIZAR_SERIES_DA_ORIGEM(CodigoSerie50 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim SQL_Origem As String = "SELECT OrigemDoDocumento FROM tb100SerieDeDocumentos WHERE CodigoSerie = ?"
        ' If the code does not exist, the subquery returns no rows, IN matches nothing, and every
        ' default is left as it was. It still returns True in that case.
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET EhPadrao = False WHERE OrigemDoDocumento IN (" & SQL_Origem & ")"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoSerie50, ""))
        Comando.ExecuteNonQuery()
        Ligacao.Close()
        Return True
    End Function

    ''' <summary>
    ''' Makes the given code the single default of its origin, in two separate connections: clear,
    ''' then set.
    ''' </summary>
    Public Function PADRONIZAR_UMA_SERIE(CodigoSerie50 As String) As Boolean
        ' Clears EhPadrao on the rows of this code's origin, so afterwards only rows with
        ' this code can be default within that origin.
        Dim Vou_despadronizar_todas_series_antes_de_definir_esta_como_padrao As Boolean = DESPADRONIZAR_SERIES_DA_ORIGEM(CodigoSerie50)

        ' The set must follow the clear. In the reverse order, the row just marked would lose its
        ' flag again, because it belongs to the origin being cleared.
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader

        Dim Campos As String = "EhPadrao = True"
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ?"
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET " & Campos & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoSerie50, ""))
        Leitura = Comando.ExecuteReader
        Dim Record_affected As Integer = Leitura.RecordsAffected
        Ligacao.Close()
        ' True only when exactly one row has this code. With no match nothing was cleared above
        ' and nothing is marked. With two matches both are marked but False is
        ' returned.
        If Record_affected = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Excludes by setting Excluido and keeps the row. The code then still counts in
    ''' ESTA_SERIE_AINDA_NAO_EXISTE, so it cannot be reused by ADICIONAR33. Like
    ''' DESCONTINUAR_UMA_SERIE, it returns "True" or "False" as a string.
    ''' </summary>
    Public Function EXCLUIR(Codigo_serie50 As String) As String

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL As String = "UPDATE tb100SerieDeDocumentos SET Excluido = True WHERE CodigoSerie = ?"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Codigo_serie50, ""))
        Leitura = Comando.ExecuteReader
        Ligacao.Close()

        Dim RecordAffctado As Integer = Leitura.RecordsAffected
        If RecordAffctado = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Loads one row by code into a new object that shares this connection string. Read is not
    ''' checked, so an unknown code makes the first field access throw; the Finally still closes the
    ''' connection.
    ''' </summary>
    Public Function BUSCAR_UMA_SERIE(CodigoDaSerie50 As String) As SerieDeDocumento
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Try
        Dim Leitura As OleDbDataReader
        Dim CAMPO1 As String = "CodigoSerie, Comentario, Excluido, Periodicidade,"
        Dim CAMPO2 As String = "DataInicio, DataFim, ModoDeUso, EstaDepreciado, Numeracao"
        Dim CAMPOS As String = CAMPO1 & CAMPO2
        Dim SQL As String = "SELECT " & CAMPOS & " FROM tb100SerieDeDocumentos WHERE CodigoSerie = ?"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(CodigoDaSerie50, ""))

        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Serie_a_retornar As New SerieDeDocumento(String_de_conexao_local80)
        ' Numeracao is selected last, so every object built here carries the row's
        ' key.
        Serie_a_retornar.Numeracao = Leitura(8)
        Serie_a_retornar.Codigo_Serie = Leitura.GetString(0)
        Serie_a_retornar.Comentarios = Leitura.GetString(1)
        Serie_a_retornar.Foi_excluido = Leitura.GetBoolean(2)
        ' These untyped reads rely on Visual Basic's implicit conversion from Object to the
        ' property types. A DBNull in any of these columns makes the conversion throw.
        Serie_a_retornar.Periodicidade = Leitura(3)
        Serie_a_retornar.Data_Inicio = Leitura(4)
        Serie_a_retornar.Data_Fim = Leitura(5)
        Serie_a_retornar.Modo_de_uso = Leitura(6)
        Serie_a_retornar.Foi_descontinuado = Leitura(7)
        ' Opens a second connection while this one is still open, to count the document types
        ' linked to this code.
        Serie_a_retornar.Ligacoes = Me.QUANTOS_IPOS_DE_DOC_ESTAO_LIGADOS(Serie_a_retornar.Codigo_Serie)

        ' Closing here and again in the Finally is harmless, because Close on an already closed
        ' connection does nothing.
        Ligacao.Close()
        Return Serie_a_retornar
        Finally
            Ligacao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists the series of one mode of use, never the excluded ones, and includes discontinued ones
    ''' only when Mostrar_Depreciados50 is True. The query has no ORDER BY, so the order is whatever
    ''' the provider returns.
    ''' </summary>
    Public Function LISTAR_TODAS_SERIES(Modo50 As String, Mostrar_Depreciados50 As Boolean) As List(Of SerieDeDocumento)

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " where ModoDeUso = ? and Excluido = False and EstaDepreciado = False"
        If Mostrar_Depreciados50 = True Then
            SQL_Condicao = " where ModoDeUso = ? and Excluido = False"
        End If
        Dim CAMPOS As String = "CodigoSerie, Comentario, Excluido, Periodicidade, DataInicio, DataFim, ModoDeUso, EstaDepreciado"
        Dim SQL As String = "SELECT " & CAMPOS & " FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Modo50, ""))
        Leitura = Comando.ExecuteReader()
        Dim Lista As New List(Of SerieDeDocumento)
        Dim contador As Integer = 1
        ' Only the code is taken from each row. BUSCAR_UMA_SERIE then reloads the full row and
        ' counts its links, so a list of N series costs about 2N further connections. A code
        ' shared by two rows would load the first row twice.
        While Leitura.Read()
            Dim Id_Serie As String = Leitura.GetString(0)

            Dim SRe As New SerieDeDocumento(String_de_conexao_local80)
            SRe = BUSCAR_UMA_SERIE(Id_Serie)
            Lista.Add(SRe)

        End While
        Ligacao.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Matches Designacao anywhere in the text. Excluded rows are hidden but discontinued ones are
    ''' kept, unlike the default filter of LISTAR_TODAS_SERIES.
    ''' </summary>
    Public Function LISTAR_POR_NOME(Modo50 As String, Filtro_Nome50 As String) As List(Of SerieDeDocumento)
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim Campos As String = "CodigoSerie, Comentario, Excluido, Periodicidade, DataInicio, DataFim, ModoDeUso, EstaDepreciado"
        Dim SQL_condicao As String = " WHERE Designacao LIKE ? AND Excluido = False and ModoDeUso = ?"
        Dim SQL As String = "SELECT " & Campos & " FROM tb100SerieDeDocumentos" & SQL_condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' The filter is wrapped in % on both sides. For example, "24" matches any Designacao
        ' containing "24", and a Nothing filter becomes "%%", which matches every non-null
        ' Designacao.
        Comando.Parameters.AddWithValue("?", "%" & Filtro_Nome50 & "%")
        Comando.Parameters.AddWithValue("?", If(Modo50, ""))
        Leitura = Comando.ExecuteReader()
        Dim Lista As New List(Of SerieDeDocumento)
        Dim contador As Integer = 1
        While Leitura.Read()
            Dim Id_Serie As String = Leitura.GetString(0)

            Dim SRe As New SerieDeDocumento(String_de_conexao_local80)
            SRe = BUSCAR_UMA_SERIE(Id_Serie)
            Lista.Add(SRe)

        End While
        Ligacao.Close()
        Return Lista
    End Function

    ''' <summary>
    ''' Counts every row with this code, including excluded and discontinued ones. It returns True
    ''' only for a count of zero.
    ''' </summary>
    Public Function ESTA_SERIE_AINDA_NAO_EXISTE(Nome_e_Id_serie50 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ?"
        Dim SQL As String = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Nome_e_Id_serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Quantidade As Integer = Leitura.GetInt32(0)
        Ligacao.Close()

        If Quantidade <= 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same count as ESTA_SERIE_AINDA_NAO_EXISTE, but skipping the row whose Numeracao is given. A
    ''' row that keeps its own code therefore is not counted as a duplicate of itself.
    ''' </summary>
    Public Function UMA_SERIE_COMO_ESTA_NAO_EXISTE(Numeracao50 As Integer, Nome_e_Id_serie50 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ? AND Numeracao <> " & Numeracao50 & ""
        Dim SQL As String = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Nome_e_Id_serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Quantidade As Integer = Leitura.GetInt32(0)
        Ligacao.Close()

        If Quantidade <= 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Runs the same query and gives the same result as UMA_SERIE_COMO_ESTA_NAO_EXISTE for the same
    ''' arguments.
    ''' </summary>
    Public Function UMA_SERIE_COMO_ESTA_NAO_EXISTE_ALEM_DESTA(Numeracao50 As Integer, Nome_e_Id_serie50 As String) As Boolean

        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ? AND Numeracao <> " & Numeracao50 & ""
        Dim SQL As String = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Nome_e_Id_serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Quantidade As Integer = Leitura.GetInt32(0)
        Ligacao.Close()

        If Quantidade <= 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' True when at least one row with this code is neither excluded nor discontinued.
    ''' </summary>
    Public Function ESTA_SERIE_ESTA_EM_DIA(Id_serie50 As String) As Boolean
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim SQL_Condicao As String = " WHERE CodigoSerie = ? AND Excluido = False And EstaDepreciado = False"
        Dim SQL As String = "SELECT COUNT(CodigoSerie) FROM tb100SerieDeDocumentos" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Id_serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Quantidade As Integer = Leitura.GetInt32(0)
        Ligacao.Close()

        If Quantidade > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function QUANTOS_IPOS_DE_DOC_ESTAO_LIGADOS(Id_serie50 As String) As Integer
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        ' All three columns are compared with the same code. A row naming the code in two of them
        ' is still counted once, because COUNT counts rows.
        Dim SQL_Condicao As String = " WHERE CodigoSerieAplicacao = ? or CodigoSerieManual = ? or CodigoSerieIntegrado = ?"
        Dim SQL As String = "SELECT COUNT(CodigoTipoDocumento) FROM tb100TiposDocAGT" & SQL_Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        ' The value is added three times because OLE DB binds each ? by position, one parameter
        ' per mark.
        Comando.Parameters.AddWithValue("?", If(Id_serie50, ""))
        Comando.Parameters.AddWithValue("?", If(Id_serie50, ""))
        Comando.Parameters.AddWithValue("?", If(Id_serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Quantidade As Integer = Leitura.GetInt32(0)
        Ligacao.Close()

        Return Quantidade
    End Function

    Public Function QUANTAS_FACTURAS_TEM(Id_serie50 As String) As Integer
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        ' Counts tb100DocumentosSaft rows filtered on CodigoDaSerie. COUNT(CodigoSerie) leaves out
        ' matching rows whose CodigoSerie is null.
        Dim SQL As String = "SELECT count(CodigoSerie) FROM tb100DocumentosSaft WHERE CodigoDaSerie = ?"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Id_serie50, ""))
        Leitura = Comando.ExecuteReader
        Leitura.Read()
        Dim Quantidade As Integer = Leitura.GetInt32(0)
        Ligacao.Close()

        Return Quantidade
    End Function

    ''' <summary>
    ''' Returns only the codes that are neither excluded nor discontinued, for one mode of use and
    ''' one origin. Unlike the object lists, it builds no SerieDeDocumento objects and opens no
    ''' extra connections.
    ''' </summary>
    Public Function LISTAR_CODIGO_DE_SERIES(Modo50 As String, OrigemDoDocumento_P_ou_M_ou_I50 As String) As List(Of String)
        Dim Ligacao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Ligacao.ConnectionString = String_de_conexao_local80
        Ligacao.Open()
        Dim Leitura As OleDbDataReader
        Dim Condicao As String = " WHERE Excluido = False and EstaDepreciado = False and ModoDeUso = ? and OrigemDoDocumento = ?"
        Dim SQL As String = "SELECT CodigoSerie FROM tb100SerieDeDocumentos" & Condicao & ""
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Ligacao
        Comando.Parameters.AddWithValue("?", If(Modo50, ""))
        Comando.Parameters.AddWithValue("?", If(OrigemDoDocumento_P_ou_M_ou_I50, ""))
        Leitura = Comando.ExecuteReader()
        Dim lista As New List(Of String)
        While Leitura.Read()
            Dim CodigoSerie As String = Leitura.GetString(0)
            lista.Add(CodigoSerie)
        End While
        Ligacao.Close()

        Return lista
    End Function

End Class
