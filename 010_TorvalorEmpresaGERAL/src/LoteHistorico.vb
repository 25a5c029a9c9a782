' Records and reads the per-lot stock deduction history kept in the Access table tb03LoteHistorico
' through OLE DB. Each method opens its own connection from the string given to the constructor
' and closes it before returning, so an instance holds no open connection between calls.
' ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK writes one row per deduction. The read methods list a
' lot's rows, test whether a product has any dated row, and fetch its latest DataDesconto.
' BUSCAR_DATA_DA_ULTIMA_SAIDA calls JA_HOUVE_SAIDA_DESTE_PRODUTO first and only runs its MAX query
' when that returns True.
Imports System.Data.OleDb
Imports Torvalor.JalviZa
Public Class LoteHistorico
    ''' <summary>
    ''' These five properties are filled only by LISTAR_TODO_HISTORICO_DESTE_LOTE, from the matching
    ''' columns of its SELECT; the insert method takes its values as arguments instead.
    ''' </summary>
    Public Property Cod_Lote As String
    Public Property Cod_Operacao As String
    Public Property V_Anterior As Integer
    Public Property V_Desconto As Integer
    Public Property V_Actual As Integer
    Public Property Data As Date
    ''' <summary>
    ''' Connection string each method uses to open a fresh OleDbConnection; instances created inside
    ''' this class receive the same string.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Sub New(String_de_conexao_local50 As String)
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Public Sub ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(
        Codigo_Lote50 As String,
        Valor_Actual50 As Integer,
        Quantidade_Descontada50 As Integer,
        Data_Registo50 As String,
        username50 As String,
        UsuarioMesmo50 As String,
        Codigo_do_Produto50 As String,
        Comentario50 As String,
        Eh_Baixa50 As Boolean)

        Dim Numeracao_atual_deste_sainte As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03LoteHistorico", "Numeracao")
        ' Both identifiers derive from the same returned number: it is stored as Numeracao, and
        ' its string form built with length argument 4 is stored as CodigoOperacao.
        Dim Numero_do_Operador_desta_operacao_de_saida As String = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numeracao_atual_deste_sainte, 4)
        '___________________________________________________________________________

        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '___________________________________________________________________________________________
        Dim leitor As OleDbDataReader


        '*****************************************************
        Dim Valor_das_Existencias_Anteriores As Integer = Valor_Actual50 + Quantidade_Descontada50
        ' DataeHora gets the moment of insertion, while DataDesconto gets the caller's
        ' Data_Registo50, so a deduction can be dated to a different day than the one it is saved
        ' on.
        Dim Data_Agora As Date = Now
        ' Valor_Actual50 is the stock after the deduction: with 10 and a deduction of 3,
        ' ExistenciaAnterior is 13 and ExistenciaActual works out to 13 - 3 = 10 again.
        Dim Valor_Actualizado As Integer = Valor_das_Existencias_Anteriores - Quantidade_Descontada50
        '******************************************************
        Dim R, R1, R2 As String
        Dim C As String = "Numeracao, CodigoLote, CodigoOperacao, ExistenciaAnterior, Descontado,"
        Dim C1 As String = "ExistenciaActual, DataDesconto, Username, CodigoProduto, Historico, EhBaixa, DataeHora, UsuarioMesmo"
        Dim C_Final As String = C & C1

        R = "?, ?, ?,"
        R1 = "?, ?, ?,"
        '*****************************************************
        R2 = "?, ?, ?, ?, ?, ?, ?"

        '**************************************************************
        Dim SQL As String
        Dim R_Final As String = R & R1 & R2
        ' C and R, R1 end with commas, so plain concatenation yields 13 column names and 13
        ' placeholders.
        SQL = "INSERT INTO tb03LoteHistorico (" & C_Final & ") VALUES (" & R_Final & ")"

        '****************************************************************
        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        ' OLE DB binds each "?" by position, not by name, so these 13 calls must stay in the same
        ' order as the columns in C_Final; adding or moving a column means moving its parameter
        ' too.
        comando.Parameters.AddWithValue("?", Numeracao_atual_deste_sainte)
        comando.Parameters.AddWithValue("?", If(Codigo_Lote50, ""))
        comando.Parameters.AddWithValue("?", If(Numero_do_Operador_desta_operacao_de_saida, ""))
        comando.Parameters.AddWithValue("?", Valor_das_Existencias_Anteriores)
        comando.Parameters.AddWithValue("?", Quantidade_Descontada50)
        comando.Parameters.AddWithValue("?", Valor_Actualizado)
        ' CDate throws InvalidCastException when Data_Registo50 is not a date readable in the
        ' current culture; CStr then writes it as text in that culture's format, as
        ' CStr(Data_Agora) does below.
        comando.Parameters.AddWithValue("?", CStr(CDate(Data_Registo50)))
        comando.Parameters.AddWithValue("?", If(username50, ""))
        comando.Parameters.AddWithValue("?", If(Codigo_do_Produto50, ""))
        comando.Parameters.AddWithValue("?", If(Comentario50, ""))
        comando.Parameters.AddWithValue("?", Eh_Baixa50)
        comando.Parameters.AddWithValue("?", CStr(Data_Agora))
        comando.Parameters.AddWithValue("?", If(UsuarioMesmo50, ""))
        leitor = comando.ExecuteReader()
        conexao.Close()
    End Sub

    ''' <summary>
    ''' Returns every row whose CodigoLote equals the argument, in whatever order the database gives
    ''' them, or an empty list when none match; a Nothing code is searched as an empty string.
    ''' </summary>
    Public Function LISTAR_TODO_HISTORICO_DESTE_LOTE(Codigo_do_Lote50 As String) As List(Of LoteHistorico)
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '___________________________________________________________________________________________
        Dim leitor As OleDbDataReader

        Dim C, W, SQL As String
        C = "CodigoLote, CodigoOperacao, ExistenciaAnterior, Descontado, ExistenciaActual," & "DataDesconto"

        W = "CodigoLote = ?"
        SQL = "SELECT " & C & " FROM tb03LoteHistorico WHERE " & W & ""


        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", If(Codigo_do_Lote50, ""))
        leitor = comando.ExecuteReader()
        '*************************************************************************************************************

        Dim Lista_de_Historicos As New List(Of LoteHistorico)
        Dim Contador As Integer = 0

        Do While leitor.Read
            Dim Elemento_Historico As New LoteHistorico(String_de_conexao_local80)
            ' Ordinals 0 to 5 follow the column order in C, and the typed getters throw on a Null
            ' cell or a different column type, so reordering C means changing these indexes.
            Elemento_Historico.Cod_Lote = leitor.GetString(0)
            Elemento_Historico.Cod_Operacao = leitor.GetString(1)
            Elemento_Historico.V_Anterior = leitor.GetInt32(2)
            Elemento_Historico.V_Desconto = leitor.GetInt32(3)
            Elemento_Historico.V_Actual = leitor.GetInt32(4)
            Elemento_Historico.Data = leitor.GetDateTime(5)
            Lista_de_Historicos.Add(Elemento_Historico)
            Contador += 1
        Loop
        conexao.Close()
        Return Lista_de_Historicos
    End Function


    ''' <summary>
    ''' count(DataDesconto) counts only rows with a non-Null DataDesconto. An aggregate without
    ''' GROUP BY returns exactly one row even with no matches, which is why one Read before Item(0)
    ''' is enough.
    ''' </summary>
    Public Function JA_HOUVE_SAIDA_DESTE_PRODUTO(Codigo_Produto50 As String) As Boolean
        Dim conexao As New OleDbConnection
        Dim comando As New OleDbCommand
        conexao.ConnectionString = String_de_conexao_local80
        conexao.Open()
        '___________________________________________________________________________________________
        Dim leitor As OleDbDataReader

        Dim C, W, SQL As String
        C = "DataDesconto"
        W = "CodigoProduto = ?"
        SQL = "SELECT count(" & C & ") FROM tb03LoteHistorico WHERE " & W & ""

        comando.CommandText = SQL
        comando.CommandType = CommandType.Text
        comando.Connection = conexao
        comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
        leitor = comando.ExecuteReader()
        leitor.Read()

        Dim Resultado As Integer = leitor.Item(0)
        conexao.Close()
        Return Resultado > 0
    End Function

    Public Function BUSCAR_DATA_DA_ULTIMA_SAIDA(Codigo_Produto50 As String) As String
        Dim Historico As New LoteHistorico(String_de_conexao_local80)
        ' The check comes first because MAX over no rows yields Null, which cannot become a
        ' String; both queries filter on the same product, so True here means the maximum is not
        ' Null.
        Dim Ja_houve_saida As Boolean = Historico.JA_HOUVE_SAIDA_DESTE_PRODUTO(Codigo_Produto50)
        If Ja_houve_saida = True Then
            Dim conexao As New OleDbConnection
            Dim comando As New OleDbCommand

            conexao.ConnectionString = String_de_conexao_local80
            conexao.Open()
            '___________________________________________________________________________________________
            Dim leitor As OleDbDataReader

            Dim C, W, SQL As String
            C = "MAX(DataDesconto)"

            W = "CodigoProduto = ?"
            SQL = "SELECT " & C & " FROM tb03LoteHistorico WHERE " & W & ""

            comando.CommandText = SQL
            comando.CommandType = CommandType.Text
            comando.Connection = conexao
            comando.Parameters.AddWithValue("?", If(Codigo_Produto50, ""))
            leitor = comando.ExecuteReader()
            leitor.Read()
            Dim Data_da_Ultima_Saida As String = leitor.Item(0)

            '*************

            conexao.Close()
            Return Data_da_Ultima_Saida
        Else
            ' Callers receive this literal text instead of a date when the product has no dated
            ' history rows.
            Return "Sem saídas"
        End If

    End Function


End Class
