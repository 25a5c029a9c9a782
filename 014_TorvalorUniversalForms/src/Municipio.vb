Imports System.Windows.Forms

''' <summary>
''' One municipality row plus the data access for the Tb00Municipios table; each instance keeps its
''' own connection string, and every method opens and closes its own connection.
''' </summary>
Public Class Municipio
    Public Property NumeroOrdem As Integer
    Public Property CodigoMunicipio As String
    Public Property Designacao As String
    Public Property CodigoProvincia As String
    Public Property NomeProvincia As String
    Public Property EhCapital As Boolean
    Private Property String_de_conexao_local80 As String

#Region "Metodos"
    'Construtor
    Public Sub New(ByVal String_de_conexao_local50 As String)
        ' Every row object created by the list methods receives this same connection string, so it
        ' can run queries of its own.
        Me.String_de_conexao_local80 = String_de_conexao_local50
    End Sub

    Public Function ADICIONAR(ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, ByVal Capital50 As Boolean) As String
        Dim ComandoSQL As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim CodigoMunicipio As String
        Dim NovoRegisto As Integer
        Dim CamposARegistar As String
        Dim ValoresARegistar As String

        'Buscamos uma nova numeração para o municipio
        NovoRegisto = Buscas.BUSCAR_NOVA_NUMERACAO(Me.String_de_conexao_local80, "Tb00Municipios", "Numeracao")
        'Geramos o código do municipio
        CodigoMunicipio = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(NovoRegisto, 2)

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Try

        CamposARegistar = "Numeracao, CodigoMunicipio, CodigoProvincia, Designacao, EhCapital"
        ' The number, the generated code and the capital flag are written into the SQL text; only
        ' the province and the name go in as parameters.
        ValoresARegistar = "" & NovoRegisto & ", '" & CodigoMunicipio & "', ?, ?, " & Capital50 & ""
        'Constrói o comando
        ComandoSQL = "INSERT INTO Tb00Municipios (" & CamposARegistar & ") VALUES (" & ValoresARegistar & ")"
        'Prepara o comando para executar
        Comando.CommandText = ComandoSQL
        ' The ? marks are filled in order of addition, so the province must come before the name,
        ' as in the column list.
        Comando.Parameters.AddWithValue("@CodigoProvincia", CodigoProvincia50)
        Comando.Parameters.AddWithValue("@Designacao", Designacao50)
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultado para o leitor
        Leitor = Comando.ExecuteReader()

        Finally
            'Fecha a ligação
            Conexao.Close()
        End Try

        ' The caller receives the generated code, not a success flag.
        Return (CodigoMunicipio)
    End Function

    'Verifica se já existem municipios registados
    Public Function JA_EXISTE_UMA_PROVINCIA_CAPITAL() As String
        Dim ComandoSQL As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim Existe As Integer

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o comando
        ComandoSQL = "SELECT COUNT(CodigoMunicipio) FROM Tb00Municipios WHERE Excluido = " & False & ""
        'Prepara o comando para executar
        Comando.CommandText = ComandoSQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultado para o leitor
        Leitor = Comando.ExecuteReader()
        'Fazemos a leitura
        Leitor.Read()
        Existe = Leitor(0)
        'Fecha a ligação
        Conexao.Close()

        ' Counts every municipality not soft-deleted, whether or not it is a capital; the Boolean
        ' result is returned converted to text.
        Return (Existe > 0)
    End Function

    'Actualizar municipio
    Public Function ACTUALIZA(ByVal CodigoMunicipio50 As String, ByVal CodigoProvincia50 As String, ByVal Designacao50 As String, ByVal Capital50 As Boolean) As Boolean
        Dim ComandoSQL As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim RegistosAfectados As Integer

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        'Define o comando
        ComandoSQL = "UPDATE Tb00Municipios SET  Designacao = ?, CodigoProvincia = ?, EhCapital =" & Capital50 & " WHERE CodigoMunicipio = ?"
        'Prepara o comando para ser executado 
        Comando.CommandText = ComandoSQL
        ' These three values are bound in order to the three ? marks: name, province, then
        ' municipality code in the WHERE clause.
        Comando.Parameters.AddWithValue("@Designacao", Designacao50)
        Comando.Parameters.AddWithValue("@CodigoProvincia", CodigoProvincia50)
        Comando.Parameters.AddWithValue("@CodigoMunicipio", CodigoMunicipio50)
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultados para o leitor
        Leitor = Comando.ExecuteReader()
        'Obtem o número de registos afectados
        RegistosAfectados = Leitor.RecordsAffected
        Conexao.Close()
        ' Only a change to exactly one row counts as success.
        If RegistosAfectados = 1 Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    'Exclui um municipio
    Public Function EXCLUIR(ByVal CodigoProvincia50 As String) As Boolean
        Dim ComandoSQL As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim RegistosAfectados As Integer

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        'Define o comando
        Dim Query As String = " WHERE CodigoMunicipio = ?"
        ' Soft delete: the row stays in the table with Excluido set, so lookups that do not filter
        ' on Excluido still find it.
        ComandoSQL = "UPDATE Tb00Municipios SET Excluido = True" & Query & ""
        'Prepara o comando para ser executado 
        Comando.CommandText = ComandoSQL
        ' The value is matched against CodigoMunicipio, whatever the parameter is called.
        Comando.Parameters.AddWithValue("@CodigoMunicipio", CodigoProvincia50)
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultados para o leitor
        Leitor = Comando.ExecuteReader()
        'Obtem o número de registos afectados
        RegistosAfectados = Leitor.RecordsAffected
        Conexao.Close()
        If RegistosAfectados = 1 Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    'Buscar todos municipios
    Public Function LISTAR() As List(Of Municipio)
        Dim ComandoSQL As String
        Dim camposAexibir As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim listaDeMunicipios As List(Of Municipio)
        Dim NumeroDeOrdem As Integer
        Dim Municipio As Municipio

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o comando
        camposAexibir = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        ' The inner join through the WHERE clause leaves out municipalities whose province has no
        ' row in Tb00Provincias.
        ComandoSQL = "SELECT " & camposAexibir & " FROM Tb00Municipios as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia and M.Excluido = " & False & " ORDER BY M.Designacao"
        Comando.CommandText = ComandoSQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultado do comando para o leitor
        Leitor = Comando.ExecuteReader()

        'Define a nova lista
        listaDeMunicipios = New List(Of Municipio)

        'Varrer o conteúdo do leitor
        NumeroDeOrdem = 0

        While Leitor.Read
            ' NumeroOrdem is the 1-based position in this result, ordered by name; it is not
            ' stored in the table.
            NumeroDeOrdem = NumeroDeOrdem + 1

            'Criamos um novo município que pode juntar-se à lista
            Municipio = New Municipio(String_de_conexao_local80)
            Municipio.NumeroOrdem = NumeroDeOrdem
            Municipio.CodigoMunicipio = Leitor(0)
            Municipio.CodigoProvincia = Leitor(1)
            Municipio.Designacao = Leitor(2)
            ' A NULL in any of these columns cannot be converted and raises an exception.
            Municipio.EhCapital = Leitor(3)
            Municipio.NomeProvincia = Leitor(4)

            'Adiciona a Lista
            listaDeMunicipios.Add(Municipio)
        End While

        Conexao.Close()

        Return (listaDeMunicipios)
    End Function

    'Listar todos os municipios de uma determinada Provincia
    Public Function LISTAR_MUNICIPIOS_DESTA_PROVINCIA(ByVal Codigo_da_Provincia50 As String) As List(Of Municipio)
        Dim ComandoSQL As String
        Dim Parte_complementar_do_Where As String = ""
        Dim camposAexibir As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim listaDeMunicipios As List(Of Municipio)
        Dim NumeroDeOrdem As Integer
        Dim Municipio As Municipio

        'Verifica se é diferente de todas
        If Not UCase(Codigo_da_Provincia50) = "TODAS" Then
            Parte_complementar_do_Where = " and M.CodigoProvincia = ?"
            ' OLE DB binds parameters by position, not by name, so this province value must be
            ' added before the name pattern to match the order of the ? marks in the SQL text.
            Comando.Parameters.AddWithValue("@CodigoProvincia", Codigo_da_Provincia50)
        End If

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o comando
        camposAexibir = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        ' The optional province condition is inserted between the join and the Excluido filter.
        ComandoSQL = "SELECT " & camposAexibir & " FROM Tb00Municipios as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia " & Parte_complementar_do_Where & " and M.Excluido = " & False & " ORDER BY M.Designacao"
        Comando.CommandText = ComandoSQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultado do comando para o leitor
        Leitor = Comando.ExecuteReader()

        'Define a nova lista
        listaDeMunicipios = New List(Of Municipio)

        'Varrer o conteúdo do leitor
        NumeroDeOrdem = 0

        While Leitor.Read
            ' The position restarts at 1 for each call, so it depends on the province filter.
            NumeroDeOrdem = NumeroDeOrdem + 1

            'Criamos um novo municipio que pode juntar-se à lista
            Municipio = New Municipio(String_de_conexao_local80)
            Municipio.NumeroOrdem = NumeroDeOrdem
            Municipio.CodigoMunicipio = Leitor(0)
            Municipio.CodigoProvincia = Leitor(1)
            Municipio.Designacao = Leitor(2)
            Municipio.EhCapital = Leitor(3)
            Municipio.NomeProvincia = Leitor(4)

            'Adiciona a Lista
            listaDeMunicipios.Add(Municipio)
        End While

        Conexao.Close()

        Return (listaDeMunicipios)
    End Function


    'Buscar municipio pelo código
    Public Function BUSCAR(ByVal CodigoMunicipio50 As String) As Municipio
        Dim ComandoSQL As String
        Dim camposAexibir As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim Municipio As Municipio

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()
        Try

        'Constrói o comando
        camposAexibir = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        ' There is no Excluido filter here, so a soft-deleted municipality is still returned.
        ComandoSQL = "SELECT " & camposAexibir & " FROM Tb00Municipios as M, Tb00Provincias as P WHERE M.CodigoProvincia = P.CodigoProvincia and CodigoMunicipio = ?"
        Comando.CommandText = ComandoSQL
        Comando.Parameters.AddWithValue("@CodigoMunicipio", CodigoMunicipio50)
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultado do comando para o leitor
        Leitor = Comando.ExecuteReader()

        'Recebe a primeira linha de resultados
        If Not Leitor.Read() Then
            Return Nothing
        End If

        'Preenche os dados
        Municipio = New Municipio(String_de_conexao_local80)
        ' A single lookup always gets position 1.
        Municipio.NumeroOrdem = 1
        Municipio.CodigoMunicipio = Leitor(0)
        Municipio.CodigoProvincia = Leitor(1)
        Municipio.Designacao = Leitor(2)
        Municipio.EhCapital = Leitor(3)
        Municipio.NomeProvincia = Leitor(4)

        Finally
            Conexao.Close()
        End Try

        Return (Municipio)
    End Function

    'Buscar municipio por nome
    Public Function LISTAR_POR_NOME(ByVal Designacao50 As String, ByVal Codigo_da_Provincia50 As String) As List(Of Municipio)
        Dim ComandoSQL As String
        Dim Parte_complementar_do_Where As String = ""
        Dim camposAexibir As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim listaDeMunicipios As List(Of Municipio)
        Dim Municipio As Municipio
        Dim NumeroDeOrdem As Integer

        'Verifica se é diferente de todas
        If Not UCase(Codigo_da_Provincia50) = "TODAS" Then
            Parte_complementar_do_Where = " and M.CodigoProvincia = ?"
            ' OLE DB binds parameters by position, so this province value must be added before the
            ' name pattern added further down, matching the order of the ? marks in the SQL text.
            Comando.Parameters.AddWithValue("@CodigoProvincia", Codigo_da_Provincia50)
        End If

        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o comando
        camposAexibir = "M.CodigoMunicipio, M.CodigoProvincia, M.Designacao, M.EhCapital, P.Designacao"
        ' The province condition, when present, comes before the name pattern, so its parameter
        ' must be bound first.
        ComandoSQL = "SELECT " & camposAexibir & " FROM Tb00Municipios as M, Tb00Provincias as P where M.CodigoProvincia = P.CodigoProvincia " & Parte_complementar_do_Where & " and M.Excluido = " & False & " and M.Designacao like ? ORDER BY m.Designacao"
        Comando.CommandText = ComandoSQL
        ' The % on both sides matches the text anywhere in the name, so an empty name lists every
        ' municipality, and any % or _ typed by the user also acts as a wildcard.
        Comando.Parameters.AddWithValue("@Designacao", "%" & Designacao50 & "%")
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        'Executa o comando e passa o resultado do comando para o leitor
        Leitor = Comando.ExecuteReader()

        'Define a nova lista
        listaDeMunicipios = New List(Of Municipio)

        'Varrer o conteúdo do leitor
        NumeroDeOrdem = 0
        While Leitor.Read
            NumeroDeOrdem = NumeroDeOrdem + 1

            'Criamos um novo municipio que pode juntar-se à lista
            Municipio = New Municipio(String_de_conexao_local80)
            Municipio.NumeroOrdem = NumeroDeOrdem
            Municipio.CodigoMunicipio = Leitor(0)
            Municipio.CodigoProvincia = Leitor(1)
            Municipio.Designacao = Leitor(2)
            Municipio.EhCapital = Leitor(3)
            Municipio.NomeProvincia = Leitor(4)

            'Adiciona a Lista
            listaDeMunicipios.Add(Municipio)
        End While

        Conexao.Close()

        Return (listaDeMunicipios)
    End Function


    Public Function BUSCAR_CODIGO_POR_DESIGNACAO(ByVal Designacao50 As String) As String
        Dim Comando As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Funcao_comando As New OleDb.OleDbCommand
        Dim Funcao_Leitor As OleDb.OleDbDataReader
        Dim Codigo As String

        'ABRIR CONEXÃO
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        ' There is no Excluido filter, and if several rows share the name, only the first one read
        ' is returned; with none, reading the field raises an exception.
        Comando = "SELECT CodigoMunicipio FROM Tb00Municipios WHERE Designacao = ?"

        Funcao_comando.CommandText = Comando
        Funcao_comando.Parameters.AddWithValue("@Designacao", Designacao50)
        Funcao_comando.CommandType = CommandType.Text
        Funcao_comando.Connection = Conexao

        Funcao_Leitor = Funcao_comando.ExecuteReader()

        Funcao_Leitor.Read()

        Codigo = Funcao_Leitor(0)

        Conexao.Close()

        Return (Codigo)
    End Function

    Public Function BUSCAR_DESIGNACAO_POR_CODIGO(ByVal Codigo_Municipio50 As String) As String
        Dim Comando As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Funcao_comando As New OleDb.OleDbCommand
        Dim Funcao_Leitor As OleDb.OleDbDataReader
        Dim Designacao As String

        'ABRIR CONEXÃO
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        ' There is no Excluido filter here, so a soft-deleted municipality still has its name
        ' returned.
        Comando = "SELECT Designacao FROM Tb00Municipios WHERE CodigoMunicipio = ?"

        Funcao_comando.CommandText = Comando
        Funcao_comando.Parameters.AddWithValue("@CodigoMunicipio", Codigo_Municipio50)
        Funcao_comando.CommandType = CommandType.Text
        Funcao_comando.Connection = Conexao

        Funcao_Leitor = Funcao_comando.ExecuteReader()

        If Not Funcao_Leitor.Read() Then
            Conexao.Close()
            Return ("")
        End If

        Designacao = Funcao_Leitor(0)

        Conexao.Close()

        Return (Designacao)
    End Function


    'Listar todos os codigos municipios
    Public Function LISTAR_TODOS_CODIGOS() As List(Of String)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim ListaDeCodigos As List(Of String)

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o Comando
        Comando.CommandText = "SELECT CodigoMunicipio FROM Tb00Municipios where Excluido = " & False & " ORDER BY Designacao"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        'Adiciona a lista
        ListaDeCodigos = New List(Of String)

        'Varrer o conteúdo do leitor
        While Leitor.Read()
            ' GetString requires a text column; a NULL code raises an exception.
            ListaDeCodigos.Add(Leitor.GetString(0))
        End While

        Conexao.Close()

        Return (ListaDeCodigos)
    End Function


    'Listar todas designações
    Public Sub BUSCAR_DESIGNACAO(ByVal comboDesignacao50 As ComboBox)
        Dim ComandoSQL As String
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o Comando
        ComandoSQL = "SELECT Designacao FROM Tb00Municipios WHERE Excluido = " & False & ""
        Comando.CommandText = ComandoSQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        'Limpa a lista
        comboDesignacao50.Items.Clear()

        'Varrer o conteúdo do leitor
        While Leitor.Read()
            comboDesignacao50.Items.Add(Leitor(0))
        End While

        Conexao.Close()
    End Sub

    'Listar todos os nomes municipios
    Public Function LISTAR_TODOS_NOMES() As List(Of String)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim ListaDeProvincias As List(Of String)

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o Comando
        Comando.CommandText = "SELECT Designacao FROM Tb00Municipios where Excluido = " & False & " ORDER BY Designacao"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        'Adiciona a lista
        ListaDeProvincias = New List(Of String)

        'Varrer o conteúdo do leitor
        While Leitor.Read()
            ListaDeProvincias.Add(Leitor.GetString(0))
        End While

        Conexao.Close()

        Return (ListaDeProvincias)
    End Function

    'Listar nomes dos municipios desta provincia
    Public Function LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_CODIGO_PROVINCIA(ByVal IdProvincia50 As String) As List(Of String)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim ListaDeProvincias As List(Of String)

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o Comando
        Comando.CommandText = "SELECT Designacao FROM Tb00Municipios where CodigoProvincia = ? and Excluido = " & False & " ORDER BY Designacao"
        Comando.Parameters.AddWithValue("@CodigoProvincia", IdProvincia50)
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        'Adiciona a lista
        ListaDeProvincias = New List(Of String)

        'Varrer o conteúdo do leitor
        While Leitor.Read()
            ListaDeProvincias.Add(Leitor.GetString(0))
        End While

        Conexao.Close()

        Return (ListaDeProvincias)
    End Function

    'Listar nomes dos municipios desta provincia
    Public Function LISTAR_NOMES_DE_MUNICIPIOS_DESTA_PROVINCIA_POR_NOME_PROVINCIA(ByVal NomeProvincia50 As String) As List(Of String)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Leitor As OleDb.OleDbDataReader
        Dim ListaDeMunicipios As List(Of String)

        'Abre a ligação
        Conexao.ConnectionString = Me.String_de_conexao_local80
        Conexao.Open()

        'Constrói o Comando
        Comando.CommandText = "SELECT Designacao FROM Tb00Municipios where CodigoProvincia = (SELECT CodigoProvincia FROM Tb00Provincias WHERE Designacao = ?) and Excluido = " & False & " ORDER BY Designacao"
        ' The subquery is compared with =, so it must yield at most one province with that name;
        ' with none, the list comes back empty.
        Comando.Parameters.AddWithValue("@NomeProvincia", NomeProvincia50)
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao

        Leitor = Comando.ExecuteReader()

        'Adiciona a lista
        ListaDeMunicipios = New List(Of String)

        'Varrer o conteúdo do leitor
        While Leitor.Read()
            ListaDeMunicipios.Add(Leitor.GetString(0))
        End While

        Conexao.Close()

        Return (ListaDeMunicipios)
    End Function

#End Region


End Class
