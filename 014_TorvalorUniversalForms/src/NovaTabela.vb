''' <summary>
''' Maps rows of the AtributosADD table to instances of this class and offers shared methods that
''' insert, update, fetch, list and delete them through OleDb. It also has methods that read and
''' write the Designacao, TaxaRetencao, Activo and Padrao columns of tb100TiposDeRetencoes, and one
''' that counts tb03Produtos rows by retention code. Every method takes a connection string, opens
''' its own connection, runs one statement with positional ? placeholders and closes the connection
''' before returning, so no state is shared between calls. The listing method reads codes first and
''' then calls the single-row fetch for each code.
''' </summary>
Public Class NovaTabela
    ''' <summary>
    ''' Primary lookup key: the update, fetch and delete statements all match rows on CodigoAributo.
    ''' </summary>
    Public Property CodigoAributo As String
    Public Property NomeTabela As String
    Public Property NomeAtributo As String
    Public Property TipoDeDados As String
    Public Property LetraTipoDados As String
    Public Property TipoDeDadosDetalhe As String
    Public Property VersaoDoAplicativo As String
    ''' <summary>
    ''' Stored as a boolean column; the fetch maps a NULL to False.
    ''' </summary>
    Public Property JaExiste As Boolean
    ''' <summary>
    ''' Stored as-is by the object-based insert; the two-argument insert fills it from a new number
    ''' and reuses that number in the generated code.
    ''' </summary>
    Public Property NumeroOrdem As Integer
    Public Property ValorPadrao As String

    ''' <summary>
    ''' Inserts every property of NovoAtributo as a new AtributosADD row and returns the
    ''' caller-supplied code unchanged, so the caller must already have set a code that is not in
    ''' use.
    ''' </summary>
    Public Shared Function ADICIONAR(ByVal St50 As String, ByVal NovoAtributo As NovaTabela) As String
        Dim St90 As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = St50
        cn.Open()

        '===================================================================================
        Dim Colunas As String = "CodigoAributo, NomeTabela, NomeAtributo, TipoDeDados, LetraTipoDados, TipoDeDadosDetalhe, VersaoDoAplicativo, JaExiste, NumeroOrdem, ValorPadrao"
        ' OleDb binds ? placeholders by position, not by name, so this list and the AddWithValue
        ' calls below must stay in the same order as Colunas.
        Dim Valores As String = "?, ?, ?, ?, ?, ?, ?, ?, ?, ?"

        St90 = "INSERT INTO AtributosADD (" & Colunas & ") VALUES (" & Valores & ")"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        ' A Nothing string property is sent as "" rather than DBNull, so text columns written here
        ' never receive NULL from a missing value.
        cmd.Parameters.AddWithValue("@CodigoAributo", If(NovoAtributo.CodigoAributo, ""))
        cmd.Parameters.AddWithValue("@NomeTabela", If(NovoAtributo.NomeTabela, ""))
        cmd.Parameters.AddWithValue("@NomeAtributo", If(NovoAtributo.NomeAtributo, ""))
        cmd.Parameters.AddWithValue("@TipoDeDados", If(NovoAtributo.TipoDeDados, ""))
        cmd.Parameters.AddWithValue("@LetraTipoDados", If(NovoAtributo.LetraTipoDados, ""))
        cmd.Parameters.AddWithValue("@TipoDeDadosDetalhe", If(NovoAtributo.TipoDeDadosDetalhe, ""))
        cmd.Parameters.AddWithValue("@VersaoDoAplicativo", If(NovoAtributo.VersaoDoAplicativo, ""))
        cmd.Parameters.AddWithValue("@JaExiste", NovoAtributo.JaExiste)
        cmd.Parameters.AddWithValue("@NumeroOrdem", NovoAtributo.NumeroOrdem)
        cmd.Parameters.AddWithValue("@ValorPadrao", If(NovoAtributo.ValorPadrao, ""))
        cmd.ExecuteNonQuery()

        cn.Close()
        Return NovoAtributo.CodigoAributo
    End Function

    ''' <summary>
    ''' Overwrites every non-key column of the row whose CodigoAributo matches the object's code,
    ''' and reports success only when exactly one row changed.
    ''' </summary>
    Public Shared Function ACTUALIZAR(ByVal St50 As String, ByVal AtributoAtualizado As NovaTabela) As Boolean

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = St50
        cn.Open()

        Dim St51 As String = "NomeTabela = ?, NomeAtributo = ?, TipoDeDados = ?, LetraTipoDados = ?, TipoDeDadosDetalhe = ?, VersaoDoAplicativo = ?, JaExiste = ?, NumeroOrdem = ?, ValorPadrao = ?"

        Dim St90 As String = "UPDATE AtributosADD SET " & St51 & " WHERE CodigoAributo = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@NomeTabela", If(AtributoAtualizado.NomeTabela, ""))
        cmd.Parameters.AddWithValue("@NomeAtributo", If(AtributoAtualizado.NomeAtributo, ""))
        cmd.Parameters.AddWithValue("@TipoDeDados", If(AtributoAtualizado.TipoDeDados, ""))
        cmd.Parameters.AddWithValue("@LetraTipoDados", If(AtributoAtualizado.LetraTipoDados, ""))
        cmd.Parameters.AddWithValue("@TipoDeDadosDetalhe", If(AtributoAtualizado.TipoDeDadosDetalhe, ""))
        cmd.Parameters.AddWithValue("@VersaoDoAplicativo", If(AtributoAtualizado.VersaoDoAplicativo, ""))
        cmd.Parameters.AddWithValue("@JaExiste", AtributoAtualizado.JaExiste)
        cmd.Parameters.AddWithValue("@NumeroOrdem", AtributoAtualizado.NumeroOrdem)
        cmd.Parameters.AddWithValue("@ValorPadrao", If(AtributoAtualizado.ValorPadrao, ""))
        ' Added last because the WHERE placeholder comes after the nine SET placeholders; moving
        ' it would bind the code to NomeTabela.
        cmd.Parameters.AddWithValue("@CodigoAributo", If(AtributoAtualizado.CodigoAributo, ""))
        Dim numRowsChanged As Integer = cmd.ExecuteNonQuery
        cn.Close()

        ' Zero means no row had that code; a count above one would also give False even though the
        ' rows were written.
        If numRowsChanged = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads one AtributosADD row by code and returns it as a new object, or Nothing when no row
    ''' matches.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_RETENCAO_POR_CODIGO(ByVal StConexao50 As String, ByVal Id50 As String) As NovaTabela
        Dim St90, St01, St02, St99 As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        '===================================================================================

        St01 = "CodigoAributo, NomeTabela, NomeAtributo, TipoDeDados, LetraTipoDados, "
        St02 = "TipoDeDadosDetalhe, VersaoDoAplicativo, JaExiste, NumeroOrdem, ValorPadrao"
        St99 = St01 & St02

        ' The column order in St99 fixes the ordinals 0 to 9 read below, so adding a column means
        ' updating both.
        St90 = "SELECT " & St99 & " FROM AtributosADD WHERE CodigoAributo = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoAributo", If(Id50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        ' Only the first matching row is read; any further rows with the same code are ignored.
        If dr.Read Then
            Dim Tt As New NovaTabela
            ' Each NULL column becomes "", False or 0 so callers get no Nothing strings in the
            ' returned object; non-null values are converted implicitly to the property type.
            Tt.CodigoAributo = If(dr.IsDBNull(0), "", dr(0))
            Tt.NomeTabela = If(dr.IsDBNull(1), "", dr(1))
            Tt.NomeAtributo = If(dr.IsDBNull(2), "", dr(2))
            Tt.TipoDeDados = If(dr.IsDBNull(3), "", dr(3))
            Tt.LetraTipoDados = If(dr.IsDBNull(4), "", dr(4))
            Tt.TipoDeDadosDetalhe = If(dr.IsDBNull(5), "", dr(5))
            Tt.VersaoDoAplicativo = If(dr.IsDBNull(6), "", dr(6))
            Tt.JaExiste = If(dr.IsDBNull(7), False, dr(7))
            Tt.NumeroOrdem = If(dr.IsDBNull(8), 0, dr(8))
            Tt.ValorPadrao = If(dr.IsDBNull(9), "", dr(9))

            ' The connection is closed on both branches before returning; an exception while
            ' reading would skip both closes.
            cn.Close()
            Return Tt
        Else
            cn.Close()
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns each distinct NomeTabela value in alphabetical order, taken from the attribute rows.
    ''' </summary>
    Public Shared Function LISTAR_NOMES_TODAS_FUNCOES(ByVal StConexao50 As String) As List(Of String)
        Dim St90 As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        '===================================================================================
        St90 = "SELECT distinct NomeTabela FROM AtributosADD ORDER BY NomeTabela"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        Dim Ttt As New List(Of String)

        ' GetString expects a text value, so the column is read as a string with no NULL handling.
        While dr.Read
            Dim Tt As String = dr.GetString(0)

            Ttt.Add(Tt)
        End While

        cn.Close()
        Return Ttt
    End Function

    Public Shared Function LISTAR_TABELAS_DESTA_TABELA(ByVal StConexao50 As String, ByVal NomeTabela50 As String) As List(Of NovaTabela)
        Dim St90, St95 As String

        St95 = ""
        If UCase(NomeTabela50) <> "TODAS" And UCase(NomeTabela50) <> "TODOS" Then
            St95 = " WHERE NomeTabela = ?"
        End If

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        '===================================================================================

        St90 = "SELECT CodigoAributo FROM AtributosADD" & St95 & ""

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        ' The parameter is only added when the WHERE placeholder exists, keeping the placeholder
        ' and parameter counts equal.
        If St95 <> "" Then
            cmd.Parameters.AddWithValue("@NomeTabela", If(NomeTabela50, ""))
        End If
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        Dim Ttt As New List(Of NovaTabela)

        ' While this reader stays open, each code is fetched again through a separate connection
        ' opened by the single-row fetch.
        While dr.Read
            Dim Id As String = dr(0) '"CodigoAributo",

            Dim Tt As New NovaTabela
            ' The object created on the line above is replaced by the fetch result, which is
            ' Nothing if the row is no longer found.
            Tt = BUSCAR_UMA_RETENCAO_POR_CODIGO(StConexao50, Id)

            Ttt.Add(Tt)
        End While

        cn.Close()
        Return Ttt
    End Function

    ''' <summary>
    ''' Deletes the attribute row with the given code and returns True only when exactly one row was
    ''' removed.
    ''' </summary>
    Public Shared Function EXCLUIR(ByVal StConexao50 As String, ByVal iD50 As String) As Boolean

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        Dim St90 As String = "delete from AtributosADD WHERE CodigoAributo = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoAributo", If(iD50, ""))
        ' The DELETE runs through ExecuteReader, and RecordsAffected on the returned reader gives
        ' the count of deleted rows.
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        Dim numRowsChanged As Integer = dr.RecordsAffected


        cn.Close()

        If numRowsChanged = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Creates a placeholder attribute row with a generated code and returns that code; only the
    ''' connection string shapes the row, and the other two arguments are not read.
    ''' </summary>
    Public Shared Function ADICIONAR(ByVal St50 As String, ByVal Designacao50 As String, ByVal Taxa50 As Integer) As String
        Dim St90, iD As String

        ' Asks the Buscas helper for a new number based on the NumeroOrdem column of AtributosADD;
        ' the same value becomes the row's NumeroOrdem.
        Dim nDS = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "AtributosADD", "NumeroOrdem")
        Dim NovoId = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(nDS, 2)

        ' The generated code is "ATR" followed by the string the Numeros helper produces from that
        ' number with a length argument of 2.
        iD = "ATR" & NovoId

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = St50
        cn.Open()

        '===================================================================================
        Dim Colunas As String = "CodigoAributo, NomeTabela, NomeAtributo, TipoDeDados, LetraTipoDados, TipoDeDadosDetalhe, VersaoDoAplicativo, JaExiste, NumeroOrdem, ValorPadrao"
        ' Values are spliced into the SQL text instead of bound as parameters; the text columns
        ' get empty strings, the three type columns get 0, and NumeroOrdem gets nDS.
        Dim Valores As String = "'" & iD & "', '', 0, 0, 0, '', '', 0, " & nDS & ", ''"

        St90 = "INSERT INTO AtributosADD (" & Colunas & ") VALUES (" & Valores & ")"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.ExecuteNonQuery()

        cn.Close()
        Return iD
    End Function

    ''' <summary>
    ''' Updates the name and rate of a row in tb100TiposDeRetencoes, not AtributosADD, and returns
    ''' True only for exactly one changed row.
    ''' </summary>
    Public Shared Function ACTUALIZAR(ByVal St50 As String, ByVal Id50 As String, ByVal Designacao50 As String, ByVal Taxa50 As Integer) As Boolean
        Dim St90, St01, St02 As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand


        cn.ConnectionString = St50
        cn.Open()

        '===================================================================================
        St01 = "Designacao = ?, TaxaRetencao = ?"

        St02 = ""
        Dim St51 As String = St01 & St02
        ' The WHERE placeholder comes last, so the code parameter must stay last among the added
        ' parameters.
        St90 = "UPDATE tb100TiposDeRetencoes SET " & St51 & " WHERE CodigoTipoRetencao = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        ' The integer rate is sent as text and converted by the provider to the column's type.
        cmd.Parameters.AddWithValue("@TaxaRetencao", CStr(Taxa50))
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", If(Id50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        Dim numRowsChanged As Integer = dr.RecordsAffected
        cn.Close()

        If numRowsChanged = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sets the Activo flag of one tb100TiposDeRetencoes row to the given boolean, returning True
    ''' when exactly one row changed.
    ''' </summary>
    Public Shared Function ACTIVAR(ByVal StConexao50 As String, ByVal iD50 As String, ByVal aCTIVAR50 As Boolean) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        Dim St90 As String = "UPDATE tb100TiposDeRetencoes SET Activo = ? WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Activo", aCTIVAR50)
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", If(iD50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        Dim numRowsChanged As Integer = dr.RecordsAffected
        cn.Close()

        If numRowsChanged = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same pattern as ACTIVAR but writes the Padrao column of the matching retention row.
    ''' </summary>
    Public Shared Function PADRONIZAR(ByVal StConexao50 As String, ByVal iD50 As String, ByVal aCTIVAR50 As Boolean) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        Dim St90 As String = "UPDATE tb100TiposDeRetencoes SET Padrao = ? WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Padrao", aCTIVAR50)
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", If(iD50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader
        Dim numRowsChanged As Integer = dr.RecordsAffected
        cn.Close()

        If numRowsChanged = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads TaxaRetencao by retention code; the value goes through a String and is then converted
    ''' implicitly to the Double return type.
    ''' </summary>
    Public Shared Function BUSCAR_TAXA_DE_UM_IPU_POR_CODIGO(ByVal StConexao50 As String, ByVal IdIPU50 As String) As Double
        Dim St90 As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        St90 = "SELECT TaxaRetencao FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", If(IdIPU50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        ' If no row matches, Read returns False and reading dr(0) throws; the Finally still closes
        ' the connection in that case.
        Try
            dr.Read()
            Dim Tt As String = dr(0)

            Return Tt
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same as the code lookup, but matches on Designacao, so with duplicate names the rate of
    ''' whichever row is read first is returned.
    ''' </summary>
    Public Shared Function BUSCAR_TAXA_DE_UM_IPU_POR_NOME(ByVal StConexao50 As String, ByVal IdIPU50 As String) As Double
        Dim St90 As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        St90 = "SELECT TaxaRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", If(IdIPU50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        Try
            dr.Read()
            Dim Tt As String = dr(0)

            Return Tt
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Counts tb03Produtos rows whose CodigoTipoRetencao equals the given code.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_POSSUEM_ESTE_IMPOSTO(ByVal StConexao50 As String, ByVal Codigo_Funcao50 As String) As Integer
        Dim St90, St01 As String
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        '===================================================================================
        St01 = "COUNT(CodigoProduto)"
        St90 = "SELECT " & St01 & " FROM tb03Produtos WHERE CodigoTipoRetencao = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", If(Codigo_Funcao50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        ' COUNT without GROUP BY always yields one row, so Read succeeds and the result is 0 when
        ' nothing matches.
        dr.Read()
        Dim Tt As Integer = dr(0)

        cn.Close()
        Return Tt
    End Function

    ''' <summary>
    ''' Returns the Designacao of the retention row with the given code; the Finally closes the
    ''' connection even when Read finds no row and GetString throws.
    ''' </summary>
    Public Shared Function BUSCAR_NOMO_POR_CODIGO(ByVal StConexao50 As String, ByVal IdIPU50 As String) As String
        Dim St90 As String

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        St90 = "SELECT Designacao FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", If(IdIPU50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        Try
            dr.Read()
            Dim Tt As String = dr.GetString(0)

            Return Tt
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the retention code for a given Designacao, taking the first row read when several
    ''' share the name.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOMO(ByVal StConexao50 As String, ByVal Designacao50 As String) As String
        Dim St90 As String

        ' The Using block disposes the connection on exit, including when GetString throws because
        ' no row matched.
        Using cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        St90 = "SELECT CodigoTipoRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"

        cmd.CommandText = St90
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Dim dr As OleDb.OleDbDataReader = cmd.ExecuteReader

        dr.Read()
        Dim Tt As String = dr.GetString(0)

        cn.Close()
        Return Tt
        End Using
    End Function

End Class
