' Writes and reads the stock-reduction history in table tb03LoteHistorico through OLE DB, each
' query on a fresh connection built from the string given to the constructor.
' ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK inserts one row per reduction. The other methods read
' those rows back, by CodigoLote for the full listing, or by CodigoProduto for the existence check
' and for the latest DataDesconto. BUSCAR_DATA_DA_ULTIMA_SAIDA runs that check first and queries
' the date only when the check finds rows.
Imports System.Data.OleDb

Public Class LoteHistorico
    ''' <summary>
    ''' Set once by the constructor and handed to every LoteHistorico this class creates.
    ''' </summary>
    Private String_de_conexao_local As String
    Public Property Cod_Lote As String
    'FK'
    Public Property Cod_Operacao As String
    'FK'
    Public Property V_Anterior As Integer
    Public Property V_Desconto As Integer
    Public Property V_Actual As Integer
    Public Property Data As DateTime
    Public Sub New(ByVal String_de_conexao_local50 As String)
        String_de_conexao_local = String_de_conexao_local50
    End Sub
    ''### CRIADO EM 15/08/2018 ###'
    ''##### ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK #######'
    Public Sub ADICIONAR_HISTORICO_DE_REDUCAO_NO_STOCK(ByVal Codigo_Lote50 As String, ByVal Valor_Actual50 As Integer, ByVal Quantidade_Descontada50 As Integer, ByVal Data_Registo50 As String, ByVal username50 As String, ByVal UsuarioMesmo50 As String, ByVal Codigo_do_Produto50 As String, ByVal Comentario50 As String, ByVal Eh_Baixa50 As Boolean) 'ELE ADICIONA O HISTÓRICO DE CADA LOTE
        ' Numeracao is fetched before the connection opens and outside the Try. The same number,
        ' formatted with length 4, also fills CodigoOperacao.
        Dim Nova_Numeracao As Integer = Torvalor.Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local, "tb03LoteHistorico", "Numeracao")
        Dim Numeracao_como_coloca_na_BD As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Nova_Numeracao, 4)
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        ' The Finally closes the connection even when CDate or the insert throws.
        Try
        Dim Dta_Reader As OleDbDataReader
        ' With Valor_Actual50 = 7 and a discount of 3, Valor_Actual is 10 and Valor_Anterior is 7.
        Dim Valor_Actual As Integer = Valor_Actual50 + Quantidade_Descontada50
        Dim data_e_hora_do_computador As DateTime = Now
        Dim Valor_Anterior As Integer = Valor_Actual - Quantidade_Descontada50
        Dim Campos_Da_Tabela_1 As String = "Numeracao, CodigoLote, CodigoOperacao, ExistenciaAnterior, Descontado,"
        Dim Campos_Da_Tabela_2 As String = "ExistenciaActual, DataDesconto, Username, CodigoProduto, Historico, EhBaixa, DataeHora, UsuarioMesmo"
        Dim Campos_Da_Tabela_Completo As String = Campos_Da_Tabela_1 & Campos_Da_Tabela_2
        Dim Valores_1 As String = Nova_Numeracao & ", ?, '" & Numeracao_como_coloca_na_BD & "',"
        ' By position, ExistenciaAnterior gets Valor_Actual, Descontado gets the discount and
        ' ExistenciaActual gets Valor_Anterior, so the example stores 10, 3 and 7.
        Dim Valores_2 As String = Valor_Actual & ", " & Quantidade_Descontada50 & ", " & Valor_Anterior & ","
        ' CDate throws if Data_Registo50 is not a readable date. That date and the current time
        ' are written back as quoted text in the current culture's format, and Eh_Baixa50 is
        ' written as True or False.
        Dim Valores_3 As String = "'" & CDate(Data_Registo50) & "', ?, ?, ?, " & Eh_Baixa50 & ", '" & data_e_hora_do_computador & "', ?"
        Dim Valores_Todos As String = Valores_1 & Valores_2 & Valores_3
        Dim Comando As String = "INSERT INTO tb03LoteHistorico (" & Campos_Da_Tabela_Completo & ") VALUES (" & Valores_Todos & ")"
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando SQL Insert'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        ' OLE DB binds each ? by position and ignores these names, so the calls must follow the
        ' order of the markers: lot, username, product, comment, UsuarioMesmo. Nothing becomes an
        ' empty string.
        Comm.Parameters.AddWithValue("@CodigoLote", If(Codigo_Lote50, ""))
        Comm.Parameters.AddWithValue("@Username", If(username50, ""))
        Comm.Parameters.AddWithValue("@CodigoProduto", If(Codigo_do_Produto50, ""))
        Comm.Parameters.AddWithValue("@Historico", If(Comentario50, ""))
        Comm.Parameters.AddWithValue("@UsuarioMesmo", If(UsuarioMesmo50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Finally
            Conect.Close()
        End Try
    End Sub
    ''### CRIADO EM: 09/06/2018 ###'
    ''#### LISTAR_TODO_HISTORICO_DESTE_LOTE ####'
    Public Function LISTAR_TODO_HISTORICO_DESTE_LOTE(ByVal Codigo_do_Lote50 As String) As List(Of LoteHistorico) 'ELE DEVOLVE TODO O HISTÓRICO DESTE LOTE'
        ' Returns one LoteHistorico per row for the lot, in the order the provider yields them; an
        ' unknown lot gives an empty list.
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Campos_para_Seleccionar As String = "CodigoLote, CodigoOperacao, ExistenciaAnterior, Descontado, ExistenciaActual,"
        Dim Campos_para_Seleccionar2 As String = "DataDesconto"
        Dim Todos_Campos_para_Seleccionar As String = Campos_para_Seleccionar & Campos_para_Seleccionar2
        Dim Criterio_user As String = "CodigoLote = ?"
        Dim Comando As String = "SELECT " & Todos_Campos_para_Seleccionar & " FROM tb03LoteHistorico WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoLote", If(Codigo_do_Lote50, ""))
        Dta_Reader = Comm.ExecuteReader()
        Dim Lista_de_Lotes As New List(Of LoteHistorico)
        Dim Contador As Integer = 0
        While Dta_Reader.Read
            Dim Lote_historico As New LoteHistorico(String_de_conexao_local)
            ' Ordinals follow the six selected columns in order. GetString, GetInt32 and
            ' GetDateTime throw on DBNull or on a mismatched type, so every field must be filled.
            Lote_historico.Cod_Lote = Dta_Reader.GetString(0)
            Lote_historico.Cod_Operacao = Dta_Reader.GetString(1)
            Lote_historico.V_Anterior = Dta_Reader.GetInt32(2)
            Lote_historico.V_Desconto = Dta_Reader.GetInt32(3)
            Lote_historico.V_Actual = Dta_Reader.GetInt32(4)
            Lote_historico.Data = Dta_Reader.GetDateTime(5)
            Lista_de_Lotes.Add(Lote_historico)
            Contador = Contador + 1
        End While
        Conect.Close()
        Return Lista_de_Lotes
    End Function
    ''### CRIADO EM 27/05/2020 ###'
    ''##### JA_HOUVE_SAIDA_DESTE_PRODUTO #######'
    Public Function JA_HOUVE_SAIDA_DESTE_PRODUTO(ByVal Codigo_Produto50 As String) As Boolean
        ' COUNT(DataDesconto) skips rows whose date is null, so only dated rows make this return
        ' True.
        Dim Conect As New OleDbConnection
        Dim Comm As New OleDbCommand
        Dim Dta_Reader As OleDbDataReader
        Conect.ConnectionString = String_de_conexao_local
        Conect.Open()
        Dim Criterio_user As String = "CodigoProduto = ?"
        Dim Comando As String = "SELECT count(DataDesconto) FROM tb03LoteHistorico WHERE " & Criterio_user & ""
        Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
        Comm.CommandType = CommandType.Text
        Comm.Connection = Conect
        Comm.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
        Dta_Reader = Comm.ExecuteReader()
        ' An aggregate without GROUP BY returns one row even when nothing matches, so this Read
        ' always finds a row, holding 0 in that case.
        Dta_Reader.Read()
        Dim Contador As Integer = CInt(Dta_Reader(0))
        Conect.Close()
        Return Contador > 0
    End Function
    ''### CRIADO EM 27/05/2020 ###'
    ''##### BUSCAR_DATA_DA_ULTIMA_SAIDA #######'
    Public Function BUSCAR_DATA_DA_ULTIMA_SAIDA(ByVal Codigo_Produto50 As String) As String
        ' A second instance runs the check on its own connection, which is opened and closed
        ' before this method opens one.
        Dim Lote_Historico_instancia As New LoteHistorico(String_de_conexao_local)
        Dim JA_HOUVE_SAIDA_DESTE_PRODUTO_SIM_NAO As Boolean = Lote_Historico_instancia.JA_HOUVE_SAIDA_DESTE_PRODUTO(Codigo_Produto50)
        ' The check ensures that a non-null DataDesconto exists, so MAX is not null and CStr does
        ' not meet DBNull. The date comes back as text in the current culture's format.
        If JA_HOUVE_SAIDA_DESTE_PRODUTO_SIM_NAO = True Then
            Dim Conect As New OleDbConnection
            Dim Comm As New OleDbCommand
            Dim Dta_Reader As OleDbDataReader
            Conect.ConnectionString = String_de_conexao_local
            Conect.Open()
            Dim Criterio_user As String = "CodigoProduto = ?"
            Dim Comando As String = "SELECT MAX(DataDesconto) FROM tb03LoteHistorico WHERE " & Criterio_user & ""
            Comm.CommandText = Comando '' Nesta linha é a intrução do comando Select'
            Comm.CommandType = CommandType.Text
            Comm.Connection = Conect
            Comm.Parameters.AddWithValue("@CodigoProduto", If(Codigo_Produto50, ""))
            Dta_Reader = Comm.ExecuteReader()
            Dta_Reader.Read()
            Dim Data_da_saida As String = CStr(Dta_Reader(0))
            Conect.Close()
            Return Data_da_saida
        Else
            ' When there are no dated rows, callers get this fixed text in place of a date string.
            Return "Sem saídas"
        End If
    End Function
End Class
