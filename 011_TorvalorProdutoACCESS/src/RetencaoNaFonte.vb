''' <summary>
''' Reads and writes rows of the Access table tb100TiposDeRetencoes through OLE DB. Every shared
''' method opens its own connection from the connection string it is given, runs one command and
''' closes the connection again. Lookups by code or by Designacao read seven columns in a fixed
''' order into a RetencaoNaFonte. The name search collects the matching codes and then calls the
''' lookup by code once for each of them. Write methods insert a row with a generated code or update
''' columns, and report success only when exactly one row changed, while other methods count
''' products in tb03Produtos or fill Windows Forms controls.
''' </summary>
Public Class RetencaoNaFonte
    ''' <summary>
    ''' Filled from the table column CodigoTipoRetencao, which is column 0 of the lookup queries.
    ''' </summary>
    Public Property CodigoCategoriaIpu As String
    Public Property Designacao As String
    ''' <summary>
    ''' Filled from TaxaRetencao (column 2) as stored; nothing in this class scales or rounds it.
    ''' </summary>
    Public Property TaxaIPU As Double
    Public Property Activo As Boolean
    Public Property Padrao As Boolean
    ''' <summary>
    ''' Read with ToString, so a DBNull in the database becomes an empty string instead of failing
    ''' the assignment; the same holds for DescricaoRetencaoAGT.
    ''' </summary>
    Public Property CodigoTipoRetencaoAGT As String
    Public Property DescricaoRetencaoAGT As String

    Public Shared Function LISTAR_TODAS(StConexao50 As String) As List(Of RetencaoNaFonte)

    End Function

    ''' <summary>
    ''' Searches by substring: the text is wrapped in % on both sides, so "Ret" matches any
    ''' Designacao containing it, and an empty string becomes "%%" and matches every row. It returns
    ''' an empty list when nothing matches.
    ''' </summary>
    Public Shared Function LISTAR_POR_NOME(StConexao50 As String, dESIGNACAO50 As String) As List(Of RetencaoNaFonte)
        Dim st As String

        'INICIAR A LEITURA
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        ' OLE DB binds parameters by the position of each ?, not by the name given to
        ' AddWithValue; the names here are labels only.
        st = "SELECT CodigoTipoRetencao FROM tb100TiposDeRetencoes where Designacao LIKE ?"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", "%" & dESIGNACAO50 & "%")
        dr = cmd.ExecuteReader

        '
        '   CRIAR UMA LISTA 
        '
        Dim ListaDeFuncao As New List(Of RetencaoNaFonte)

        '
        '   CICLO DE LEITURA
        '

        Dim Rgs As Integer = 0
        Dim id As String

        ' Each code read here causes a second connection and query inside
        ' BUSCAR_UMA_RETENCAO_POR_CODIGO, so N matches mean N+1 queries.
        Do While dr.Read
            id = dr(0)
            Dim objectoFuncao As New RetencaoNaFonte
            ' The instance created on the previous line is replaced by the one returned from the
            ' lookup.
            objectoFuncao = BUSCAR_UMA_RETENCAO_POR_CODIGO(StConexao50, id)

            'Adicionar a Funçãos
            ListaDeFuncao.Add(objectoFuncao)
        Loop

        'ENCERRAR A LEITURA DA TABELA
        cn.Close()

        Return ListaDeFuncao
    End Function

    ''' <summary>
    ''' Returns the row whose CodigoTipoRetencao equals Id50, mapping columns by ordinal, so the
    ''' column order in CONECX_10 must stay in step with the dr(0) to dr(6) assignments below.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_RETENCAO_POR_CODIGO(StConexao50 As String, Id50 As String) As RetencaoNaFonte
        Dim ST As String

        'INICIAR A LEITURA
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        '   SELECIONAR OS CAMPOS QUE INTERESSAM 
        '
        Dim CONECX_10 As String = "CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"
        Dim CONECX_53 As String = ""
        ' CONECX_53 is empty, so the column list is exactly CONECX_10.
        Dim ConecxALL As String = CONECX_10 & CONECX_53
        ST = "SELECT " & ConecxALL & " FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"

        '
        '
        cmd.CommandText = ST
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", Id50)
        dr = cmd.ExecuteReader


        ' The result of Read is not checked; when no row has this code, the next access to dr(0)
        ' raises an exception, so callers must pass an existing code.
        dr.Read()
        Dim Funcao As New RetencaoNaFonte
        ' These assignments convert from Object implicitly, so a DBNull in any of the first five
        ' columns makes the conversion fail.
        Funcao.CodigoCategoriaIpu = dr(0)
        Funcao.Designacao = dr(1)
        Funcao.TaxaIPU = dr(2)
        Funcao.Activo = dr(3)
        Funcao.Padrao = dr(4)
        Funcao.CodigoTipoRetencaoAGT = dr(5).ToString
        Funcao.DescricaoRetencaoAGT = dr(6).ToString

        'ENCERRAR A LEITURA DA TABELA
        cn.Close()

        Return Funcao

    End Function

    ''' <summary>
    ''' Same mapping as the lookup by code, but with an exact match on Designacao; if several rows
    ''' share that name, only the first one read is returned.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_RETENCAO_POR_NOME(StConexao50 As String, Nome50 As String) As RetencaoNaFonte
        Dim ST As String

        'INICIAR A LEITURA
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        '   SELECIONAR OS CAMPOS QUE INTERESSAM 
        '
        Dim CONECX_10 As String = "CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao, CodigoTipoRetencaoAGT, DescricaoRetencaoAGT"
        Dim CONECX_53 As String = ""
        Dim ConecxALL As String = CONECX_10 & CONECX_53
        ST = "SELECT " & ConecxALL & " FROM tb100TiposDeRetencoes WHERE Designacao = ?"

        '
        '
        cmd.CommandText = ST
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", Nome50)
        dr = cmd.ExecuteReader


        dr.Read()
        Dim Funcao As New RetencaoNaFonte
        Funcao.CodigoCategoriaIpu = dr(0)
        Funcao.Designacao = dr(1)
        Funcao.TaxaIPU = dr(2)
        Funcao.Activo = dr(3)
        Funcao.Padrao = dr(4)
        Funcao.CodigoTipoRetencaoAGT = dr(5).ToString
        Funcao.DescricaoRetencaoAGT = dr(6).ToString

        'ENCERRAR A LEITURA DA TABELA
        cn.Close()

        Return Funcao

    End Function

    ''' <summary>
    ''' Builds the new code as "IPU" followed by the string that Numeros produces from the next
    ''' Numeracao with length 2; if that string is "07", the stored code is "IPU07". The code is
    ''' returned to the caller.
    ''' </summary>
    Public Shared Function ADICIONAR(St50 As String, Designacao50 As String, Taxa50 As Integer) As String

        ' ID
        Dim Numeracao As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tb100TiposDeRetencoes", "Numeracao")
        Dim CodigoNumerico As String
        CodigoNumerico = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao, 2)

        Dim ID As String = "IPU" & CodigoNumerico

        ' PADRÃO
        Dim Padrao As Boolean = True

        ' ACTIVO
        Dim Activo As Boolean = False

        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()

        '   DEFINIR CAMPOS 
        Dim CONECX_12 As String = "Numeracao, CodigoTipoRetencao, Designacao, TaxaRetencao, Activo, Padrao"
        ' Only Designacao is a parameter; Numeracao, the code and Taxa50 are written into the SQL
        ' text, the rate inside quotes. With Numeracao 7, code IPU07 and rate 6 this part reads
        ' "7, 'IPU07', ?, '6',".
        Dim NumeracaoVal As String = Numeracao & ", '" & ID & "', ?, '" & Taxa50 & "',"
        ' Visual Basic turns the Booleans into the words True and False, which Access reads as
        ' Boolean literals, so each new row starts with Padrao True and Activo False.
        Dim BASICO_VALUES2 As String = Padrao & ", " & Activo & ""

        Dim st As String
        Dim ValuceSelect As String = NumeracaoVal & BASICO_VALUES2
        st = "INSERT INTO tb100TiposDeRetencoes (" & CONECX_12 & ") VALUES (" & ValuceSelect & ")"

        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", Designacao50)

        ' The insert runs through ExecuteReader; the affected row count is not read, so the code
        ' is returned whether or not a row was stored.
        dr = cmd.ExecuteReader()


        ' ENCERRAR LEITURA 

        cn.Close()

        Return ID
    End Function

    ''' <summary>
    ''' Replaces Designacao and TaxaRetencao of one row. Designacao is added before the code because
    ''' the ? marks are bound in order: the first one is in SET, the second one in WHERE.
    ''' </summary>
    Public Shared Function ACTUALIZAR(St50 As String, Id50 As String, Designacao50 As String, Taxa50 As Integer) As Boolean

        Dim cn As New System.Data.OleDb.OleDbConnection
        Dim cmd As New System.Data.OleDb.OleDbCommand

        cn.ConnectionString = St50
        cn.Open()

        ' Taxa50 is an Integer placed in quotes in the SQL text, so a rate of 14 is written as
        ' '14'.
        Dim CONECX_54 As String = "Designacao = ?, TaxaRetencao = '" & Taxa50 & "'"

        Dim CONECX_56 As String = ""
        Dim CONECX_57 As String = CONECX_54 & CONECX_56
        Dim STATEMENT As String = "UPDATE tb100TiposDeRetencoes SET " & CONECX_57 & " WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = STATEMENT


        ' CONFIGURA O COMMAND E 
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", Designacao50)
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", Id50)

        ' CRIA UM ELEMENTO DE LEITURA
        Dim dr As OleDb.OleDbDataReader

        ' EFECTUA A LEITURA E DEVOLVE O RESULTADO PARA O ELEMENTO <DR> - DATA READER
        dr = cmd.ExecuteReader
        ' RecordsAffected is read before the connection closes; for an UPDATE it holds the number
        ' of rows changed.
        Dim Linhas As Integer = dr.RecordsAffected

        ' FECHAR CONEXÃO APÓS A INSERÇÃO 
        cn.Close()

        ' True only for exactly one changed row; an unknown code gives 0 and so False.
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sets Activo of one row to aCTIVAR50, which is written into the SQL as the literal True or
    ''' False, and returns True only when one row changed.
    ''' </summary>
    Public Shared Function ACTIVAR(StConexao50 As String, iD50 As String, aCTIVAR50 As Boolean) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        Dim STATEMENT As String = "UPDATE tb100TiposDeRetencoes SET Activo = " & aCTIVAR50 & " WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = STATEMENT


        ' CONFIGURA O COMMAND E 
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", iD50)

        ' CRIA UM ELEMENTO DE LEITURA
        Dim dr As OleDb.OleDbDataReader

        ' EFECTUA A LEITURA E DEVOLVE O RESULTADO PARA O ELEMENTO <DR> - DATA READER
        dr = cmd.ExecuteReader
        Dim Linhas As Integer = dr.RecordsAffected

        ' FECHAR CONEXÃO APÓS A INSERÇÃO 
        cn.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sets Padrao (not Activo, despite the parameter name) of one row. Other rows keep their
    ''' Padrao value, so more than one row can be marked this way.
    ''' </summary>
    Public Shared Function PADRONIZAR(StConexao50 As String, iD50 As String, aCTIVAR50 As Boolean) As Boolean
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand

        cn.ConnectionString = StConexao50
        cn.Open()

        Dim STATEMENT As String = "UPDATE tb100TiposDeRetencoes SET Padrao = " & aCTIVAR50 & " WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = STATEMENT


        ' CONFIGURA O COMMAND E 
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", iD50)

        ' CRIA UM ELEMENTO DE LEITURA
        Dim dr As OleDb.OleDbDataReader

        ' EFECTUA A LEITURA E DEVOLVE O RESULTADO PARA O ELEMENTO <DR> - DATA READER
        dr = cmd.ExecuteReader
        Dim Linhas As Integer = dr.RecordsAffected

        ' FECHAR CONEXÃO APÓS A INSERÇÃO 
        cn.Close()
        If Linhas = 1 Then
            Return True
        Else
            Return False
        End If


    End Function

    ''' <summary>
    ''' Reads the rate into a String and returns it as a Double, so the value passes through Visual
    ''' Basic's implicit String conversions. The Using block disposes the connection even when an
    ''' exception occurs.
    ''' </summary>
    Public Shared Function BUSCAR_TAXA_DE_UM_IPU_POR_CODIGO(StConexao50 As String, IdIPU50 As String) As Double
        Dim Taxa As String
        Dim st As String

        'INICIAR A LEITURA
        Using cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        st = "SELECT TaxaRetencao FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", IdIPU50)
        dr = cmd.ExecuteReader

        ' No matching row makes the next line raise an exception instead of returning a default
        ' rate.
        dr.Read() ' Just one element is expected
        Taxa = dr(0)

        cn.Close()

        Return Taxa
        End Using
    End Function

    ''' <summary>
    ''' Same as the lookup by code, but IdIPU50 is compared with Designacao, so it must be the exact
    ''' name.
    ''' </summary>
    Public Shared Function BUSCAR_TAXA_DE_UM_IPU_POR_NOME(StConexao50 As String, IdIPU50 As String) As Double
        Dim Taxa As String
        Dim st As String

        'INICIAR A LEITURA
        Using cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        st = "SELECT TaxaRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", IdIPU50)
        dr = cmd.ExecuteReader

        dr.Read() ' Just one element is expected
        Taxa = dr(0)

        cn.Close()

        Return Taxa
        End Using
    End Function

    ''' <summary>
    ''' Counts the rows of tb03Produtos whose CodigoTipoRetencao equals the given code. COUNT skips
    ''' rows with a null CodigoProduto.
    ''' </summary>
    Public Shared Function QUANTOS_PRODUTOS_POSSUEM_ESTE_IMPOSTO(StConexao50 As String, Codigo_Funcao50 As String) As Integer

        Dim Resultado As Integer
        Dim st As String

        'INICIAR A LEITURA
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        '   SELECIONAR OS CAMPOS QUE INTERESSAM 
        '
        Dim CONECX_10 As String = "COUNT(CodigoProduto)"
        Dim CONECX_11 As String = "SELECT " & CONECX_10 & " FROM tb03Produtos WHERE CodigoTipoRetencao = ?"
        st = CONECX_11

        '
        '
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", Codigo_Funcao50)
        dr = cmd.ExecuteReader

        ' COUNT always yields one row, so Read succeeds and an unused code gives 0.
        dr.Read() ' Just one element is expected
        Resultado = dr(0)


        cn.Close()

        Return Resultado
    End Function

    ''' <summary>
    ''' Returns the Designacao for a code; GetString requires a non-null text column and raises an
    ''' exception when no row matches.
    ''' </summary>
    Public Shared Function BUSCAR_NOMO_POR_CODIGO(StConexao50 As String, IdIPU50 As String) As String
        Dim Taxa As String
        Dim st As String

        'INICIAR A LEITURA
        Using cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        st = "SELECT Designacao FROM tb100TiposDeRetencoes WHERE CodigoTipoRetencao = ?"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@CodigoTipoRetencao", IdIPU50)
        dr = cmd.ExecuteReader

        dr.Read() ' Just one element is expected
        Taxa = dr.GetString(0)

        cn.Close()

        Return Taxa
        End Using
    End Function

    ''' <summary>
    ''' Reverse of the previous method: exact Designacao in, code out, taken from the first matching
    ''' row.
    ''' </summary>
    Public Shared Function BUSCAR_CODIGO_POR_NOMO(StConexao50 As String, Designacao50 As String) As String

        Dim Taxa As String
        Dim st As String

        'INICIAR A LEITURA
        Using cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()

        st = "SELECT CodigoTipoRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", Designacao50)
        dr = cmd.ExecuteReader

        dr.Read() ' Just one element is expected
        Taxa = dr.GetString(0)

        cn.Close()

        Return Taxa
        End Using
    End Function

    ''' <summary>
    ''' Lists only the names, sorted by Designacao; passing True adds " WHERE Activo = True" so
    ''' inactive rows are left out, and an empty table gives an empty list.
    ''' </summary>
    Public Shared Function LISTAR_NOMES_TODAS_FUNCOES(StConexao50 As String, HomitirInactivos50 As Boolean) As List(Of String)

        Dim st As String
        Dim SelectActivo As String = ""

        ' OMITIR FUNÇÕES INACTIVAS?
        If HomitirInactivos50 = True Then SelectActivo = " WHERE Activo = True"

        'INICIAR A LEITURA
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = StConexao50
        cn.Open()


        st = "SELECT Designacao FROM tb100TiposDeRetencoes" & SelectActivo & " ORDER BY Designacao"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        dr = cmd.ExecuteReader

        '
        '   CRIAR UMA LISTA 
        '
        Dim ListaDeFuncao As New List(Of String)

        '
        '   CICLO DE LEITURA
        '

        Dim Rgs As Integer = 0
        Dim nome As String
        Do While dr.Read
            ' GetString raises an exception on a null Designacao, so every row read here must have
            ' a name.
            nome = dr.GetString(0)
            ListaDeFuncao.Add(nome)
        Loop

        cn.Close()
        Return ListaDeFuncao

    End Function

    ''' <summary>
    ''' Looks up the row whose Designacao equals the combo box text exactly, then puts its code in
    ''' the status label and its formatted rate in the label. If the text matches no row, reading
    ''' dr(0) raises an exception before either control changes.
    ''' </summary>
    Public Shared Sub BUSCAR_E_ESCREVER_CODIGO_RTENCAO(St50 As String, ComboRetencao50 As System.Windows.Forms.ComboBox, Rodape50 As System.Windows.Forms.ToolStripStatusLabel, LegendaTaxaRetencao50 As System.Windows.Forms.Label)
        'INICIAR A LEITURA
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        cn.ConnectionString = St50
        cn.Open()

        Dim st As String = "SELECT CodigoTipoRetencao, TaxaRetencao FROM tb100TiposDeRetencoes WHERE Designacao = ?"
        cmd.CommandText = st
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn
        cmd.Parameters.AddWithValue("@Designacao", ComboRetencao50.Text)
        dr = cmd.ExecuteReader

        '   LER 
        dr.Read()
        Dim codigo As String = dr(0)
        Dim Taxa As Double = dr(1)
        ' The connection closes before the controls are updated, so formatting and display do not
        ' keep it open.
        cn.Close()

        ' The rate is passed to Converter.COLOCAR_NO_FORMATO_CLIENTE with True, "%" and 4, and the
        ' string it returns is what the label shows.
        Dim ConvertToPercentageValue As String = Converter.COLOCAR_NO_FORMATO_CLIENTE(Taxa, True, "%", 4)
        Rodape50.Text = codigo
        LegendaTaxaRetencao50.Text = ConvertToPercentageValue
    End Sub

End Class
