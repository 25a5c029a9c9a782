' Keeps inventory-count header rows in the tb03Inventarios table of an OLE DB database. It creates
' a row with a generated code, reads one or all rows back as Inventario objects, updates the
' product, error and rate totals (optionally confirming the count), deletes a row, counts
' unconfirmed rows and lists descriptions for a fiscal year. Every method opens its own connection
' from the string given to the constructor and closes it at the end, so calls share no open state.
' The code built at creation is the key used by every later lookup, update and delete.
Imports System.Data.OleDb
Imports Torvalor.JalviZa


''' <summary>
''' An instance is both a record filled by lookups and the object whose methods run the queries;
''' lookups return new instances carrying the same connection string.
''' </summary>
Public Class Inventario

    ''' <summary>
    ''' Connection string used by every method to open a fresh OleDbConnection.
    ''' </summary>
    Private Property String_de_conexao_local80 As String
    Public Property NumeroOrdem As Integer
    Public Property CodigoInventario As String
    Public Property DataRegisto As Date
    Public Property Username As String
    Public Property AnoFiscal As Integer
    Public Property CodigoMes As Integer
    Public Property Historico As String
    Public Property TotalProdutos As Integer
    ''' <summary>
    ''' Percentage of products processed, as written by the two update methods.
    ''' </summary>
    Public Property TaxaExecussao As Double
    ''' <summary>
    ''' Total minus processed, as written by the updates; it turns negative if more were processed
    ''' than counted.
    ''' </summary>
    Public Property TotalErros As Integer
    Public Property Confirmado As Boolean
    Public Property Estado As String
    Public Property Descricao As String

    ''' <summary>
    ''' Only stores the connection string; no connection is opened until a method runs.
    ''' </summary>
    Public Sub New(String_de_conexao_local50 As String)
        String_de_conexao_local80 = String_de_conexao_local50

    End Sub


    ''' <summary>
    ''' Inserts a new unconfirmed count, then asks ProdutosDoInventario to add the products under
    ''' the new code, and returns that code for later calls.
    ''' </summary>
    Public Function ADICIONAR23(DataRegisto50 As Date, Descricao50 As String, Historico50 As String, Username50 As String) As String
        ' Buscas supplies the value for the Numeracao column; it is used both as Numeracao and
        ' inside the code.
        Dim NumeroOrdem As Integer = Buscas.BUSCAR_NOVA_NUMERACAO(String_de_conexao_local80, "tb03Inventarios", "Numeracao")
        Dim NumeroOrdemComElementoZero = Converter_Numero_inteiro_em_String_e_definir_o_Comprimento(NumeroOrdem, 2) 'CRIAR MÁSCARA NO VALOR md ZEROS
        Dim Estado As String = "N"
        Dim casado As Boolean = False
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim DataReadr As OleDbDataReader
        Dim ZeroError As Integer = 0
        Dim CodigoNull As Integer = 0
        Dim IdMovimentacao As String
        Dim Ano As Integer = DataRegisto50.Year
        Dim CodigoMes As Integer = DataRegisto50.Month
        Dim Anoso As String
        ' Right converts the Integer year to text and keeps its last two characters, so a year
        ' ending in 24 gives "24".
        Anoso = Microsoft.VisualBasic.Right(Ano, 2)
        ' With a padded number 07 and year suffix 24 the code is INV24/07.
        IdMovimentacao = "INV" + Anoso + "/" + NumeroOrdemComElementoZero
        'ABRINDO O BANCO DE DADOS
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        'ESCOLHENDO COLUNAS A SEREM ALTERADAS
        Dim prt1 As String
        ' The three column fragments list 12 columns and the four value fragments below supply 12
        ' values; both must stay in the same order.
        prt1 = "Numeracao, CodigoInventario, Descricao, DataRegisto, Username,"
        Dim prt2 As String
        prt2 = "AnoFiscal, CodigoMes, Historico,"
        Dim prt3 As String
        prt3 = "TotalDeProdutos, TotalDeErros, Confirmado, TaxaDeExecussao"
        Dim prt4 As String
        prt4 = ""
        Dim DEFINIR_COLUNAS As String
        DEFINIR_COLUNAS = prt1 + prt2 + prt3 + prt4
        'PASSANDO VALORES PARA COLUNAS
        Dim prt5 As String
        ' Numeracao and the code are written into the SQL text, while the three ? marks are bound
        ' to Descricao, DataRegisto and Username.
        prt5 = NumeroOrdem & ", " & "'" & IdMovimentacao & "'" & ", " & "?" & ", " & "?" & ", " & "?" & ","
        Dim prt6 As String
        prt6 = Ano & ", " & CodigoMes & ", " & "?" & ", "
        Dim prt7 As String
        ' A new count starts with zero products, zero errors and not confirmed, and the next
        ' fragment sets the rate to 0.
        prt7 = ZeroError & ", " & ZeroError & ", " & casado & ","
        Dim prt8 As String
        prt8 = "'" & CodigoNull & "'"
        Dim PASSAR_VALORES As String
        PASSAR_VALORES = prt5 + prt6 + prt7 + prt8
        'FAZENDO UNIAO DAS DUAS PARTES 
        Dim ComandoParaSQL As String
        ComandoParaSQL = "INSERT INTO tb03Inventarios (" + DEFINIR_COLUNAS + ") " + "VALUES (" + PASSAR_VALORES + ")"
        'EXECUTANDO O COMANOD
        Comando.CommandText = ComandoParaSQL
        ' OLE DB ignores parameter names and binds by position, so these must stay in the order
        ' the ? marks appear in VALUES: Descricao, DataRegisto, Username, Historico. Nothing is replaced by an
        ' empty string.
        Comando.Parameters.AddWithValue("@Descricao", If(Descricao50, ""))
        Comando.Parameters.Add("@DataRegisto", OleDbType.Date).Value = DataRegisto50
        Comando.Parameters.AddWithValue("@Username", If(Username50, ""))
        Comando.Parameters.AddWithValue("@Historico", If(Historico50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        ' ExecuteReader runs the INSERT; the reader it returns is not read.
        DataReadr = Comando.ExecuteReader
        Dim ObjInProd = New ProdutosDoInventario(String_de_conexao_local80)
        ' Runs only after the header row is inserted and receives the same code and user.
        Dim Regssitados = ObjInProd.ADICIONAR_TODOS_PRODUTOS(IdMovimentacao, Username50)


        'FECHANDO A CONEXAO
        Conexao.Close()
        Return (IdMovimentacao)
    End Function
    ''' <summary>
    ''' Loads the single row whose CodigoInventario equals the given code and maps it into a new
    ''' Inventario.
    ''' </summary>
    Public Function BUSCAR_UM_PROCESSAMENTO_SALARIAL23(IdProcessamento50 As String, ColectarINSS50 As Boolean) As Inventario
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        'ABRINDO O BANCO DE DADOS
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        Dim prt1 As String
        ' The select order fixes the reader indexes 0 to 10 used below, so the columns and the
        ' assignments must change together.
        prt1 = "CodigoInventario, Descricao, DataRegisto, Username, "
        Dim prt2 As String
        prt2 = "AnoFiscal, CodigoMes, Historico, TotalDeProdutos,"
        Dim prt3 As String
        prt3 = "TotalDeErros, Confirmado, TaxaDeExecussao"
        Dim DEFINIR_COLUNAS As String
        DEFINIR_COLUNAS = prt1 + prt2 + prt3

        Dim definirCondicao = "CodigoInventario = ?"
        Dim definirTabela As String = "tb03Inventarios"
        'JUNTANDO TODAS FICHAS
        Dim ComandoParaSQL = "SELECT " + DEFINIR_COLUNAS + " FROM " + definirTabela + " where " + definirCondicao + ""
        Comando.CommandText = ComandoParaSQL
        Comando.Parameters.AddWithValue("@CodigoInventario", If(IdProcessamento50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Try
        DataReadr = Comando.ExecuteReader
        ' When no row matches, Read returns False and the first index access throws; the Finally
        ' still closes the connection.
        DataReadr.Read()

        Dim Matricula As Inventario = New Inventario(String_de_conexao_local80)
        ' Each column must hold a value, since DBNull cannot convert to these String, Date,
        ' Integer, Boolean or Double properties.
        Matricula.CodigoInventario = DataReadr(0)
        Matricula.Descricao = DataReadr(1)
        Matricula.DataRegisto = DataReadr(2)
        Matricula.Username = DataReadr(3)
        Matricula.AnoFiscal = DataReadr(4)
        Matricula.CodigoMes = DataReadr(5)
        Matricula.Historico = DataReadr(6)
        Matricula.TotalProdutos = DataReadr(7)
        Matricula.TotalErros = DataReadr(8)
        Matricula.Confirmado = DataReadr(9)
        Matricula.TaxaExecussao = DataReadr(10)
        Return Matricula
        Finally
            'FECHANDO A CONEXAO
            Conexao.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads every code in the table and loads each full record through
    ''' BUSCAR_UM_PROCESSAMENTO_SALARIAL23, which runs one extra query per row.
    ''' </summary>
    Public Function LISTAR23(ColectarINSS50 As Boolean) As List(Of Inventario)
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        'ABRINDO O BANCO DE DADOS
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        Dim prt1 As String
        prt1 = "CodigoInventario"
        Dim prt2 As String
        prt2 = ""

        'JUNTANDO TODAS FICHAS
        Dim ComandoParaSQL = "SELECT " + prt1 + " FROM tb03Inventarios" + prt2 + ""
        Comando.CommandText = ComandoParaSQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        DataReadr = Comando.ExecuteReader


        Dim Lista = New List(Of Inventario)

        Dim Numeracao As Integer = 1
        Dim CodigoInventario As String
        Dim Inventario As Inventario

        ' The outer reader stays open on this connection while each lookup opens and closes its
        ' own.
        While DataReadr.Read()

            ' GetString needs a text value, so a null code stops the loop with an exception.
            CodigoInventario = DataReadr.GetString(0)

            Inventario = New Inventario(String_de_conexao_local80)

            Inventario = BUSCAR_UM_PROCESSAMENTO_SALARIAL23(CodigoInventario, ColectarINSS50)
            Lista.Add(Inventario)

        End While
        'FECHANDO A CONEXAO
        Conexao.Close()
        Return Lista
    End Function
    ''' <summary>
    ''' Writes the final totals and marks the count confirmed, returning True only if exactly one
    ''' row was updated.
    ''' </summary>
    Public Function ACTUALIZAR_CONFIRMANDO(IdInvent50 As String, TotalProdutos50 As Integer, TotalProcessados50 As Integer) As Boolean

        Dim ConfirmarInventario As Boolean = True
        Dim TaxaExecussao As Boolean = True
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        ' Errors are the products not processed, for example 200 minus 190 gives 10.
        Dim TotalErros As Integer = TotalProdutos50 - TotalProcessados50
        Dim taxaDeExecussao As Double = 0
        Try
            ' Integer / Integer gives a Double; a zero TotalProdutos50 leaves the rate at zero,
            ' as for a new count. Example: 200
            ' products, 190 processed gives 10 errors and 95.
            If TotalProdutos50 <> 0 Then taxaDeExecussao = (TotalProcessados50 / TotalProdutos50) * 100
        Catch ex As Exception

        End Try
        Dim prt1 As String
        ' The rate is written as quoted text and Confirmado is set to True in the same UPDATE.
        prt1 = "TotalDeProdutos = " & TotalProdutos50 & ", " & "TotalDeErros = " & TotalErros & "," & "TaxaDeExecussao = " & "'" & taxaDeExecussao & "', " & "Confirmado = True"
        Dim prt2 As String
        prt2 = " WHERE CodigoInventario = ?"
        Dim ComandoParaSQL As String
        ComandoParaSQL = "UPDATE tb03Inventarios SET " + prt1 + prt2 + ""

        Comando.CommandText = ComandoParaSQL
        Comando.Parameters.AddWithValue("@CodigoInventario", If(IdInvent50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        DataReadr = Comando.ExecuteReader
        ' For a non-query command the reader's RecordsAffected gives the number of rows changed.
        Dim recAfectados As Integer = DataReadr.RecordsAffected
        Conexao.Close()

        ' An unknown code gives 0, and duplicate codes give more than 1; both return False.
        If recAfectados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same statistics update as ACTUALIZAR_CONFIRMANDO but leaves Confirmado as it is, so totals
    ''' can be refreshed before confirming.
    ''' </summary>
    Public Function ACTUALIZAR_SO_ESTATISTICA(IdInvent50 As String, TotalProdutos50 As Integer, TotalProcessados50 As Integer) As Boolean

        Dim ConfirmarInventario As Boolean = True
        Dim TaxaExecussao As Boolean = True
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        Dim TotalErros As Integer = TotalProdutos50 - TotalProcessados50
        Dim taxaDeExecussao As Double = 0
        Try
            ' Same rule as the confirming update: a zero total leaves the rate at zero.
            ' Example: 50 products, 40 processed gives 10 errors and 80.
            If TotalProdutos50 <> 0 Then taxaDeExecussao = (TotalProcessados50 / TotalProdutos50) * 100
        Catch ex As Exception

        End Try
        Dim prt1 As String
        prt1 = "TotalDeProdutos = " & TotalProdutos50 & ", " & "TotalDeErros = " & TotalErros & "," & "TaxaDeExecussao = " & "'" & taxaDeExecussao & "'"
        Dim prt2 As String
        prt2 = " WHERE CodigoInventario = ?"
        Dim ComandoParaSQL As String
        ComandoParaSQL = "UPDATE tb03Inventarios SET " + prt1 + prt2 + ""

        Comando.CommandText = ComandoParaSQL
        Comando.Parameters.AddWithValue("@CodigoInventario", If(IdInvent50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        DataReadr = Comando.ExecuteReader
        Dim recAfectados As Integer = DataReadr.RecordsAffected
        Conexao.Close()

        If recAfectados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Deletes the header row for the given code and returns True only when exactly one row was
    ''' removed.
    ''' </summary>
    Public Function EXCLUIRDEFINITIVAMENTE(cODIGOpROCESSAMENTO50 As String) As Boolean

        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        Dim ComandoParaSQL As String
        ' Only tb03Inventarios is touched here; no product rows are deleted by this method.
        ComandoParaSQL = "DELETE FROM tb03Inventarios WHERE CodigoInventario = ?"

        Comando.CommandText = ComandoParaSQL
        Comando.Parameters.AddWithValue("@CodigoInventario", If(cODIGOpROCESSAMENTO50, ""))
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        DataReadr = Comando.ExecuteReader
        Dim recAfectados As Integer = DataReadr.RecordsAffected
        Conexao.Close()

        If recAfectados = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns how many counts still have Confirmado set to False.
    ''' </summary>
    Public Function QUANTOS_INVENTARIOS_NAO_CONFIRMADOS_EXISTEM() As Integer
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        'ABRINDO O BANCO DE DADOS
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        Dim prt2 As String
        prt2 = " where Confirmado = False"
        Dim DEFINIR_CONDICAO_INICIAL = "SELECT COUNT(CodigoInventario)" + " FROM tb03Inventarios" + prt2 + ""
        Comando.CommandText = DEFINIR_CONDICAO_INICIAL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        DataReadr = Comando.ExecuteReader
        Dim Lista = New List(Of String)
        ' COUNT always yields one row, even when no rows match, so this single Read lands on it
        ' and an empty table gives 0.
        DataReadr.Read()

        Dim total As Integer = DataReadr(0)
        'FECHANDO A CONEXAO
        Conexao.Close()

        Return total
    End Function
    ''' <summary>
    ''' Returns the descriptions of all counts whose AnoFiscal equals the given year, in the order
    ''' the database yields them, or an empty list when none match.
    ''' </summary>
    Public Function LISTAR_NOMES(AnoEconomico50 As Integer) As List(Of String)

        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand

        'ABRINDO O BANCO DE DADOS
        Conexao.ConnectionString = String_de_conexao_local80
        Conexao.Open()
        Dim DataReadr As OleDbDataReader

        Dim prt1 As String
        prt1 = "Descricao"
        Dim prt2 As String
        ' The year is an Integer, so it is written into the SQL as plain digits with no quotes.
        prt2 = " where AnoFiscal = " & AnoEconomico50 & ""
        Dim DEFINIR_CONDICAO_INICIAL = "SELECT " + prt1 + " FROM tb03Inventarios" + prt2 + ""
        Comando.CommandText = DEFINIR_CONDICAO_INICIAL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        DataReadr = Comando.ExecuteReader
        Dim Lista = New List(Of String)

        Dim Numeracao As Integer = 1
        Dim Descricao As String
        While DataReadr.Read()

            ' A null Descricao makes GetString throw and ends the listing.
            Descricao = DataReadr.GetString(0)

            Lista.Add(Descricao)

        End While
        'FECHANDO A CONEXAO
        Conexao.Close()
        Return Lista
    End Function

End Class
