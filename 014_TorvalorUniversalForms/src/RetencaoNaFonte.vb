' Reads and writes rows of table tb100TiposDeRetencoes through OleDb, mapping them into
' RetencaoNaFonte objects or returning single columns from them. Each shared function opens its
' own connection from the connection string passed in and closes it before returning, so no
' connection is kept between calls. The two list functions first read only the codes, then call
' BUSCAR_UMA_RETENCAO_POR_CODIGO once per code, so each listed item costs one more connection and
' query. ADICIONAR builds a new code from a generated number. ACTUALIZAR, ACTIVAR and PADRONIZAR
' report success only when exactly one row changed.
Imports System.Data.OleDb
Public Class RetencaoNaFonte
    ''' <summary>
    ''' Filled from column CodigoTipoRetencao (column 0 of the select), the key that ACTUALIZAR,
    ''' ACTIVAR and PADRONIZAR take as their id.
    ''' </summary>
    Public Property CodigoCategoriaIpu As String
    Public Property Designacao As String
    ''' <summary>
    ''' Filled from column TaxaRetencao.
    ''' </summary>
    Public Property TaxaIPU As Double
    Public Property Activo As Boolean
    Public Property Padrao As Boolean
    Public Property CodigoTipoRetencaoAGT As String
    Public Property DescricaoRetencaoAGT As String

    ''' <summary>
    ''' Returns every row, inactive ones included. There is no ORDER BY, so the order is whatever
    ''' the provider returns.
    ''' </summary>
    Public Shared Function LISTAR_TODAS(ByVal StConexao50 As String) As List(Of RetencaoNaFonte)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        'LISTAR_TODOS
        StrSql = "SELECT CodigoTipoRetencao " &
                "FROM tb100TiposDeRetencoes"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        Dim lista As New List(Of RetencaoNaFonte)
        Dim Conta As Integer = 0
        Dim id As String
        While LeitorDeDados.Read
            ' The reader value is converted implicitly to String, and that string becomes the key
            ' for the full lookup below.
            id = LeitorDeDados.Item(0)
            Dim objFu As New RetencaoNaFonte
            ' The lookup opens a second, separate connection while this reader is still open on
            ' the first one. The instance created on the line above is replaced by the returned
            ' object.
            objFu = RetencaoNaFonte.BUSCAR_UMA_RETENCAO_POR_CODIGO(StConexao50, id)
            lista.Add(objFu)
        End While
        Conexao.Close()
        Return lista
    End Function

    Public Shared Function LISTAR_POR_NOME(ByVal StConexao50 As String, ByVal dESIGNACAO50 As String) As List(Of RetencaoNaFonte)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        'LISTAR_TODOS
        StrSql = "SELECT CodigoTipoRetencao " &
                "FROM tb100TiposDeRetencoes " &
                "where Designacao LIKE ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        ' Wraps the text in % on both sides, so the match can fall anywhere in the name. For
        ' example, "IVA" matches "Retencao IVA 10". An empty argument gives "%%", which matches
        ' every non-null Designacao. OleDb binds ? markers by position, so the parameter name is
        ' only a label.
        Comando.Parameters.AddWithValue("@Designacao", "%" & dESIGNACAO50 & "%")
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        Dim lista As New List(Of RetencaoNaFonte)
        Dim Conta As Integer = 0
        Dim id As String
        While LeitorDeDados.Read
            id = LeitorDeDados.Item(0)
            Dim objFu As New RetencaoNaFonte
            objFu = RetencaoNaFonte.BUSCAR_UMA_RETENCAO_POR_CODIGO(StConexao50, id)
            lista.Add(objFu)
        End While
        Conexao.Close()
        Return lista
    End Function

    Public Shared Function BUSCAR_UMA_RETENCAO_POR_CODIGO(ByVal StConexao50 As String, ByVal Id50 As String) As RetencaoNaFonte
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql, strSqlCamposASeremLidos, strSqlCamposASeremLidosCatIva, strSqlComCampos As String
        'DEFINIR QUAIS SERAO OS CAMPOS A SEREM LIDOS
        strSqlCamposASeremLidos = "CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"
        strSqlCamposASeremLidosCatIva = ""
        ' The second part is empty, so the list is just the seven columns. Their order fixes the
        ' Item indexes 0 to 6 read below, so the list and the reads must change together.
        strSqlComCampos = strSqlCamposASeremLidos & strSqlCamposASeremLidosCatIva
        StrSql = "SELECT " & strSqlComCampos & " FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        ' A Nothing id is sent as an empty string, so the parameter is never DBNull.
        Comando.Parameters.AddWithValue("@Codigo", If(Id50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        ' The result of Read is not checked, so the id must exist. With no matching row, the Item
        ' reads below raise an exception. With several matches, only the first is used.
        LeitorDeDados.Read()
        Dim objFu As New RetencaoNaFonte
        ' Columns 0 to 4 are converted implicitly to the property types. Only columns 5 and 6 go
        ' through ToString, which turns a NULL into an empty string.
        objFu.CodigoCategoriaIpu = LeitorDeDados.Item(0)
        objFu.Designacao = LeitorDeDados.Item(1)
        objFu.TaxaIPU = LeitorDeDados.Item(2)
        objFu.Activo = LeitorDeDados.Item(3)
        objFu.Padrao = LeitorDeDados.Item(4)
        objFu.CodigoTipoRetencaoAGT = LeitorDeDados.Item(5).ToString
        objFu.DescricaoRetencaoAGT = LeitorDeDados.Item(6).ToString
        Conexao.Close()
        Return objFu
    End Function

    ''' <summary>
    ''' Same mapping as the lookup by code, but the filter is an exact, whole-name match on
    ''' Designacao. If several rows share a name, the first one the reader returns wins.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_RETENCAO_POR_NOME(ByVal StConexao50 As String, ByVal Nome50 As String) As RetencaoNaFonte
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql, strSqlCamposASeremLidos, strSqlCamposASeremLidosCatIva, strSqlComCampos As String
        'DEFINIR QUAIS SERAO OS CAMPOS A SEREM LIDOS
        strSqlCamposASeremLidos = "CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"
        strSqlCamposASeremLidosCatIva = ""
        strSqlComCampos = strSqlCamposASeremLidos & strSqlCamposASeremLidosCatIva
        StrSql = "SELECT " & strSqlComCampos & " FROM tb100TiposDeRetencoes WHERE Designacao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Designacao", If(Nome50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        LeitorDeDados.Read()
        Dim objFu As New RetencaoNaFonte
        objFu.CodigoCategoriaIpu = LeitorDeDados.Item(0)
        objFu.Designacao = LeitorDeDados.Item(1)
        objFu.TaxaIPU = LeitorDeDados.Item(2)
        objFu.Activo = LeitorDeDados.Item(3)
        objFu.Padrao = LeitorDeDados.Item(4)
        objFu.CodigoTipoRetencaoAGT = LeitorDeDados.Item(5).ToString
        objFu.DescricaoRetencaoAGT = LeitorDeDados.Item(6).ToString
        Conexao.Close()
        Return objFu
    End Function

    Public Shared Function ADICIONAR(ByVal St50 As String, ByVal Designacao50 As String,
                                     ByVal Taxa50 As Double) As String
        ' The code is "IPU" plus this number padded to two digits. For example, 7 gives "IPU07".
        ' The number itself is also stored in the Numeracao column of the same row.
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb100TiposDeRetencoes", "Numeracao")
        Dim NumeracaoString As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 2)
        'LEN 2 SAO DIGITOS Ex: 01, 15
        Dim Codigo50 As String = "IPU" & NumeracaoString
        Dim StrSql As String
        ' New rows always start active and not default. ACTIVAR and PADRONIZAR change these flags
        ' later.
        Dim Activo50 As Boolean = True
        Dim Padrao50 As Boolean = False
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()

        Dim StrCampos As String
        Dim StrSqlSub1 As String
        Dim StrSqlSub2 As String
        Dim StrCompleta As String

        StrCampos = "Numeracao, CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao"
        ' Only the designation goes through a parameter. It is the single ? and the third value,
        ' so the one AddWithValue below binds to it. Numeracao, the code and the rate are written
        ' into the SQL text, and the rate is enclosed in quotes.
        StrSqlSub1 = "" & Numeracao & ", '" & Codigo50 & "', ?, '" & Taxa50 & "',"
        ' Concatenating a Boolean yields the text True or False, which the statement uses as the
        ' flag literals.
        StrSqlSub2 = "" & Activo50 & ", " & Padrao50 & ""
        StrCompleta = StrSqlSub1 & StrSqlSub2
        StrSql = "INSERT INTO tb100TiposDeRetencoes (" & StrCampos & ") VALUES (" & StrCompleta & ")"
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' The INSERT runs through ExecuteReader. The function returns the generated code without
        ' reading the affected-row count.
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        Conexao.Close()

        Return Codigo50
    End Function

    Public Shared Function ACTUALIZAR(ByVal St50 As String, ByVal Id50 As String, ByVal Designacao50 As String,
                                      ByVal Taxa50 As Double) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()

        Dim StrSqlSub1, StrSqlSub2, strCamposActualizar2, StrSql As String

        ' The statement ends up with two ? markers: Designacao first, then the code in the WHERE.
        ' The AddWithValue calls below must stay in that same order, because OleDb binds by
        ' position, not by name.
        StrSqlSub1 = "Designacao = ?, " & "TaxaRetencao = '" & Taxa50 & "'"
        StrSqlSub2 = ""

        strCamposActualizar2 = StrSqlSub1 & StrSqlSub2
        StrSql = "UPDATE tb100TiposDeRetencoes SET " & strCamposActualizar2 &
                                                    " WHERE CodigoTipoRetencao = ?"


        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Comando.Parameters.AddWithValue("@Codigo", If(Id50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        ' The count is read before the connection closes. An unknown code gives 0 and therefore
        ' False. More than one matching row also returns False, even though every matching row was
        ' updated.
        Dim NumeroDeRegistosAlterados As Integer = LeitorDeDados.RecordsAffected
        Conexao.Close()
        If NumeroDeRegistosAlterados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    'MÉTODO ACTIVAR
    Public Shared Function ACTIVAR(ByVal StConexao50 As String, ByVal iD50 As String,
                                    ByVal aCTIVAR50 As Boolean) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        ' The Boolean argument is concatenated as True or False into the SET clause. Only the code
        ' is a parameter.
        Dim StrSql As String = "UPDATE tb100TiposDeRetencoes SET Activo = " & aCTIVAR50 & " WHERE CodigoTipoRetencao = ?"
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Codigo", If(iD50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        Dim NumeroDeRegistosAlterados As Integer = LeitorDeDados.RecordsAffected
        Conexao.Close()
        If NumeroDeRegistosAlterados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets Padrao on the given row only. Padrao is not cleared on other rows, so keeping a single
    ''' default row, if that is required, is left to the caller. The argument name is the same as in
    ''' ACTIVAR, but here it drives Padrao.
    ''' </summary>
    Public Shared Function PADRONIZAR(ByVal StConexao50 As String, ByVal iD50 As String,
                                    ByVal aCTIVAR50 As Boolean) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String = "UPDATE tb100TiposDeRetencoes SET Padrao = " & aCTIVAR50 & " WHERE CodigoTipoRetencao = ?"
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Codigo", If(iD50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        Dim NumeroDeRegistosAlterados As Integer = LeitorDeDados.RecordsAffected
        Conexao.Close()
        If NumeroDeRegistosAlterados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    'BUSCAR TAXA IPU
    Public Shared Function BUSCAR_TAXA_DE_UM_IPU_POR_CODIGO(ByVal StConexao50 As String, ByVal IdIPU50 As String) As Double
        ' The Using block disposes the connection even if the read throws. The explicit Close
        ' inside it covers the normal path.
        Using Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        StrSql = "SELECT TaxaRetencao FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Codigo", If(IdIPU50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader()
        LeitorDeDados.Read()
        ' The rate is held in a String and converted implicitly back to Double on return. As in
        ' the other single-row reads, the code must exist.
        Dim objFu As String = LeitorDeDados.Item(0)
        Conexao.Close()
        Return objFu
        End Using
    End Function

    ''' <summary>
    ''' Same as the lookup by code, but it matches the exact Designacao. The first matching row
    ''' supplies the rate.
    ''' </summary>
    Public Shared Function BUSCAR_TAXA_DE_UM_IPU_POR_NOME(ByVal StConexao50 As String, ByVal IdIPU50 As String) As Double
        Using Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        StrSql = "SELECT TaxaRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Designacao", If(IdIPU50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader()
        LeitorDeDados.Read()
        Dim objFu As String = LeitorDeDados.Item(0)
        Conexao.Close()
        Return objFu
        End Using
    End Function

    ''' <summary>
    ''' Counts products in tb03Produtos whose CodigoTipoRetencao equals the given code. COUNT always
    ''' yields one row, so Read here always finds a value, and an unused code gives 0.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_POSSUEM_ESTE_IMPOSTO(ByVal StConexao50 As String, ByVal Codigo_Funcao50 As String) As Integer
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql, strSqlCampos As String
        'DEFINIR QUAIS SERAO OS CAMPOS A SEREM LIDOS
        strSqlCampos = "COUNT(CodigoProduto)"
        StrSql = "SELECT " & strSqlCampos & " FROM tb03Produtos WHERE CodigoTipoRetencao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Codigo", If(Codigo_Funcao50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader
        LeitorDeDados.Read()
        Dim Resultado As Integer = LeitorDeDados.Item(0)
        Conexao.Close()
        Return Resultado
    End Function

    ''' <summary>
    ''' GetString requires Designacao to hold text. A NULL name or an unknown code raises an
    ''' exception.
    ''' </summary>
    Public Shared Function BUSCAR_NOMO_POR_CODIGO(ByVal StConexao50 As String, ByVal IdIPU50 As String) As String
        Using Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        StrSql = "SELECT Designacao FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Codigo", If(IdIPU50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader()
        LeitorDeDados.Read()
        Dim objFu As String = LeitorDeDados.GetString(0)
        Conexao.Close()
        Return objFu
        End Using
    End Function

    ''' <summary>
    ''' Reverse of the previous function: exact name in, code out. With duplicate names, the first
    ''' code the reader returns is used.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOMO(ByVal StConexao50 As String, ByVal Designacao50 As String) As String
        Using Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        StrSql = "SELECT CodigoTipoRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.Parameters.AddWithValue("@Designacao", If(Designacao50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader()
        LeitorDeDados.Read()
        Dim objFu As String = LeitorDeDados.GetString(0)
        Conexao.Close()
        Return objFu
        End Using
    End Function

    ''' <summary>
    ''' When the flag is True, only rows with Activo = True are listed. When it is False, every row
    ''' is listed. Either way the names come back sorted alphabetically by Designacao.
    ''' </summary>
    Public Shared Function LISTAR_NOMES_TODAS_FUNCOES(ByVal StConexao50 As String, ByVal HomitirInactivos50 As Boolean) As List(Of String)
        Dim strAcrescendo As String = ""
        Select Case HomitirInactivos50
            Case True
                strAcrescendo = " WHERE Activo = True"
        End Select
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StConexao50
        Conexao.Open()
        Dim StrSql As String
        StrSql = "SELECT Designacao FROM tb100TiposDeRetencoes" & strAcrescendo &
                " ORDER BY Designacao"
        StrSql = StrSql
        Comando.CommandText = StrSql
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim LeitorDeDados As OleDbDataReader = Comando.ExecuteReader()
        Dim Lista As New List(Of String)
        Dim Conta As Integer = 0
        While LeitorDeDados.Read
            ' GetString means a row with a NULL Designacao stops the listing with an exception.
            Dim NOMO As String = LeitorDeDados.GetString(0)
            Lista.Add(NOMO)
        End While
        Conexao.Close()
        Return Lista
    End Function

End Class
