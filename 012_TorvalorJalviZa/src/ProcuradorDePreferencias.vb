Imports System.Data.OleDb
Imports Bunifu.Framework.UI
Imports System.Management
Imports Newtonsoft
Imports Newtonsoft.Json
''' <summary>
''' Static helpers over several Access tables that each hold one typed setting per row, keyed by the
''' Nome column, some also tagged with a Grupo column. Each method opens its own connection from the
''' string it is given, and no connection is kept between calls. Readers return a fixed fallback
''' when the name is missing. Updaters return True only when at least one row changed, and never
''' insert a name that is not there.
''' </summary>
Public Class ProcuradorDePreferencias

    ' <summary>
    ' Este Bloco de códigos servirá 
    ' para Buscar Preferências 
    ' ( Uma determinda variável ) guardadas 
    ' na tabela:  tb00PreferenciasGerais 
    ' Nome       /   Valor  ( Double )
    '
    ' </summary>
    ' <remarks></remarks>


    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_DOUBLE(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Double

        ' Reads the Double Valor stored under Nome in tb00PreferenciasGerais. A missing row, a
        ' null Valor or a column that is not Double all end in the Catch. That shows a message box
        ' and returns 0, so a stored 0 and a missing setting look the same to the caller.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader
        Dim St_F As String
        Try
        St_F = "SELECT Valor FROM tb00PreferenciasGerais where Nome = ?"
        St_F = St_F


        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ' A null name is sent as an empty string, so it only matches a row whose Nome is empty.
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Preferencia50, String.Empty))

        LeitorF = ComandF.ExecuteReader
        ' The result of Read is not checked. When no row matches, GetDouble throws and the Catch
        ' below handles it. If several rows share the name, only the first one returned is used.
        LeitorF.Read()
        Dim Resp_String As Double = 0

        Try
            ' GetDouble does no conversion, so the Valor column must really hold a Double for this
            ' to succeed.
            Resp_String = LeitorF.GetDouble(0)

        Catch ex As Exception
            MessageBox.Show("A variável " & Nome_da_Preferencia50 & " não foi encontrada!")
            Resp_String = 0
        End Try
        '//////
        Return Resp_String
        Finally
            ConexF.Close()
        End Try
    End Function

    '' <summary>
    '' Esta função permite alterar uma determinada variável dentro da tabela
    '' tb00PreferenciasGerais... Ela vai na tabela, fazer update e depois retorna True
    '' se bem sucedida ou False caso alguma coisa corra mal
    '' </summary>
    '' <param name="St50">String de Conexão ao DB</param>
    '' <param name="Nome_da_Constante50">Nome da Variável a Mudar( em formato Double )</param>
    '' <param name="Novo_Valor50">Novo Valor em formato Double</param>
    '' <returns>Retorna um booleano True ou False</returns>
    '' <remarks></remarks>
    Shared Function ACTUALIZAR_PREFERENCIA_double(ByVal St50 As String, ByVal Nome_da_Constante50 As String, ByVal Novo_Valor50 As Double) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso50 As Boolean = False
        ' Writes a Double into tb00PreferenciasGerais for an existing Nome. Returns False when no
        ' row has that name. Every row sharing the name is changed, and the result is still True.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String
        Try
        St_F = "UPDATE tb00PreferenciasGerais SET Valor= ? where Nome = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ' OleDb binds the ? markers by position and ignores the "@Valor" and "@Nome" names. The
        ' parameters must therefore be added in the same order as the markers in the SQL, here and
        ' in every updater below.
        ComandF.Parameters.AddWithValue("@Valor", Novo_Valor50)
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Constante50, String.Empty))

        ' The UPDATE is run through ExecuteReader only to get RecordsAffected, the number of rows
        ' the statement changed.
        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso50
        Else
            Fez_Com_sucesso50 = True
            Return Fez_Com_sucesso50
        End If
        Finally
            ConexF.Close()
        End Try

    End Function


    ' <summary>
    ' Funcção similar à anterior mas com variáver
    ' De fromato Inteiro ...
    ' Esta função permite alterar uma determinada variável dentro da tabela
    ' tbConfVariveisInteiras... Ela vai na tabela, fazer update e depois retorna True
    ' se bem sucedida ou False caso alguma coisa corra mal
    ' </summary>
    ' <param name="St50">String de Conexão ao DB</param>
    ' <param name="Nome_da_Constante50">Nome da Variável a Mudar( em formato Inteiro )</param>
    ' <param name="Novo_Valor50">Novo Valor é um inteiro para Dias-Meses...</param>
    ' <returns>Retorna um booleano True ou False</returns>
    ' <remarks></remarks>
    Shared Function ACTUALIZAR_PREFERENCIA_Inteiras(ByVal St50 As String, ByVal Nome_da_Constante50 As String, ByVal Novo_Valor50 As Integer) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso50 As Boolean = False
        ' Same as ACTUALIZAR_PREFERENCIA_double, but writes an Integer into
        ' tbConfVariveisInteiras, the table read by BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String
        Try
        St_F = "UPDATE tbConfVariveisInteiras SET Valor= ? where Nome = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Valor", Novo_Valor50)
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Constante50, String.Empty))

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso50
        Else
            Fez_Com_sucesso50 = True
            Return Fez_Com_sucesso50
        End If
        Finally
            ConexF.Close()
        End Try

    End Function

    '' <summary>
    '' Este Bloco de códigos servirá 
    '' para Buscar Preferências 
    '' ( Uma determinda variável ) guardadas 
    '' na tabela:  tbConfVariveisBoleanas
    '' Nome       /   Valor  ( Boolean )
    ''
    '' </summary>
    '' <remarks></remarks>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_Booleana11(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Boolean

        ' Reads a Yes/No setting from tbConfVariveisBoleanas. A missing row, or any read error,
        ' returns False, the same as a stored False.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader
        Dim St_F As String
        Try
        St_F = "SELECT Valor FROM tbConfVariveisBoleanas where Nome = ?"
        St_F = St_F


        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Preferencia50, String.Empty))

        LeitorF = ComandF.ExecuteReader
        LeitorF.Read()
        ' The value travels through a String: the Boolean read becomes "True" or "False" and is
        ' converted back to Boolean on return. That conversion sits outside the Try, so Valor must
        ' hold something VB can read as a Boolean.
        Dim Resp_String As String = False

        Try
            Resp_String = LeitorF.Item(0)

        Catch ex As Exception
            Resp_String = False
        End Try
        '//////
        Return Resp_String
        Finally
            ConexF.Close()
        End Try
    End Function


    ''' <summary>
    ''' Reads text from tbConfVariaveisstring. "Vazio" is returned when the name is missing or Valor
    ''' is null or not text. A setting that actually stores "Vazio" therefore cannot be told apart
    ''' from a missing one.
    ''' </summary>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As String

        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader
        Dim St_F As String
        Try
        St_F = "SELECT Valor FROM tbConfVariaveisstring where Nome = ?"
        St_F = St_F


        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Preferencia50, String.Empty))

        LeitorF = ComandF.ExecuteReader
        LeitorF.Read()
        Dim Resp_String As String = "Vazio"

        Try
            Resp_String = LeitorF.GetString(0)

        Catch ex As Exception
            Resp_String = "Vazio"
        End Try
        '//////
        Return Resp_String
        Finally
            ConexF.Close()
        End Try
    End Function


    ' <summary>
    ' Esta função determina se uma dada variavel que ne o seu nome nome_da_Preferência50
    ' Está na tabela através do STRING de conxão st50
    ' Se estiver dá TRUE e senao FALSE
    ' </summary>
    ' <param name="st50">String de Conexão</param>
    ' <param name="Nome_da_Preferencia50">Nome da Preferência</param>
    ' <returns>Returna ou TRUE se existe ou FALSE se não existe </returns>
    ' <remarks></remarks>
    Public Shared Function ESTA_VARIAVEL_EXISTE(ByVal St50 As String, ByVal NomeTabela50 As String, ByVal Nome_da_Preferencia50 As String) As Boolean
        'Determina se Existe uma variável Interia na Tabela

        Dim ConexF As New OleDbConnection 'Use SqlClient.SqlConnection if necessary.
        ' Counts rows with the given Nome in a table chosen by the caller, so duplicates still
        ' give True.
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50 'Passa-se o Directorio onde se encontra as Base de Dados
        ConexF.Open() 'Abre-se a conexão...


        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String 'Esta é a query SQL

        ' A table name cannot be a parameter, so it is placed in the SQL inside brackets. Each ]
        ' is doubled so the name cannot close the bracket early.
        Try
        St_F = "SELECT COUNT(Nome) FROM [" & If(NomeTabela50, String.Empty).Replace("]", "]]") & "] where Nome = ?"

        St_F = St_F 'Aqui transforma-se a query em String....

        ComandF.CommandText = St_F 'Que será carregada no commandTExt por pro
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Preferencia50, String.Empty))

        LeitorF = ComandF.ExecuteReader 'Executa-se a leitura...

        ' COUNT always returns exactly one row, so Read always finds a row here and Item(0) always
        ' holds a number.
        LeitorF.Read() ' e faz-se uma leitura dos dados obtidos pelo leitror

        Dim Numeros_de_Dias_Existentes500 As Integer = LeitorF.Item(0)

        Return Numeros_de_Dias_Existentes500 > 0 'Retorna TRUE se estiver bem...(e existir ao menos um registo) Ou falso caso o registo não exista
        Finally
            ConexF.Close()
        End Try

    End Function

    ' <summary>
    ' Esta função busca o valor de uma dada variavel que ne o seu nome nome_da_Preferência50
    ' na tabela tbConfVariaveisStringRich através do STRING de conxão st50
    ' </summary>
    ' <param name="st50">String de Conexão</param>
    ' <param name="Nome_da_Preferencia50">Nome da Preferência</param>
    ' <returns>Returna o valor guardado ou "Vazio" se não existe </returns>
    ' <remarks></remarks>
    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_OBJECTO(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Object

        ' Reads from tbConfVariaveisStringRich and returns the raw value as Object. Only a missing
        ' row gives "Vazio". A null Valor comes back as DBNull.Value, because Item does not throw
        ' on nulls.
        Dim Conex As New OleDbConnection
        Dim Coman As New OleDbCommand

        Conex.ConnectionString = St50
        Conex.Open()

        Dim Leitor As OleDbDataReader
        Dim St As String
        Try
        St = "SELECT Valor FROM tbConfVariaveisStringRich where Nome = ?"
        St = St


        Coman.CommandText = St
        Coman.CommandType = CommandType.Text
        Coman.Connection = Conex
        Coman.Parameters.AddWithValue("@Nome", If(Nome_da_Preferencia50, String.Empty))

        Leitor = Coman.ExecuteReader
        Leitor.Read()
        Dim Resp_String As Object = "Vazio"

        Try
            Resp_String = Leitor.Item(0)

        Catch ex As Exception
            Resp_String = "Vazio"
        End Try

        Return Resp_String
        Finally
            Conex.Close()
        End Try
    End Function

    ''' <summary>
    ''' Esta função busca o valor inteiro de uma dada variavel que ne o seu nome nome_da_Preferência50
    ''' Está na tabela através do STRING de conxão st50
    ''' 
    ''' </summary>
    ''' <param name="st50">String de Conexão</param>
    ''' <param name="Nome_da_Preferencia50">Nome da Preferência</param>
    ''' <returns>Returna Inteiros se existe ou 0 se não existe ( ou erro ao converter )</returns>
    ''' <remarks></remarks>

    Public Shared Function BUSCAR_VALO_DE_UMA_PREFERENCIA_INTEIRAS(ByVal St50 As String, ByVal Nome_da_Preferencia50 As String) As Integer

        ' Reads an Integer from tbConfVariveisInteiras. GetInt32 does no conversion, so Valor must
        ' be a 32-bit integer. A missing row, a null or any other column type returns 0.
        Dim Conex As New OleDbConnection
        Dim Coman As New OleDbCommand

        Conex.ConnectionString = St50
        Conex.Open()

        Dim Leitor As OleDbDataReader
        Dim St As String
        Try
        St = "SELECT Valor FROM tbConfVariveisInteiras where Nome = ?"
        St = St


        Coman.CommandText = St
        Coman.CommandType = CommandType.Text
        Coman.Connection = Conex
        Coman.Parameters.AddWithValue("@Nome", If(Nome_da_Preferencia50, String.Empty))

        Leitor = Coman.ExecuteReader
        Leitor.Read()
        Dim Resp_String As Integer = 0

        Try
            Resp_String = Leitor.GetInt32(0)

        Catch ex As Exception
            Resp_String = 0
        End Try

        Return Resp_String
        Finally
            Conex.Close()
        End Try
    End Function

    ''' <summary>
    ''' Writes a Yes/No value into tbConfVariveisBoleanas. Returns False when no row has the name.
    ''' </summary>
    Shared Function ACTUALIZAR_PREFERENCIA_booleana(ByVal St50 As String, ByVal Nome_da_Constante50 As String, ByVal Novo_Valor50 As Boolean) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim ConexF As New OleDbConnection 'Use SqlClient.SqlConnection if necessary.
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String
        Try
        St_F = "UPDATE tbConfVariveisBoleanas SET Valor= ? where Nome = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Valor", Novo_Valor50)
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Constante50, String.Empty))

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return False
        Else
            Return True
        End If
        Finally
            ConexF.Close()
        End Try

    End Function


    ''' <summary>
    ''' Writes text into tbConfVariaveisstring. A null value is stored as an empty string, so
    ''' BUSCAR_VALO_DE_UMA_PREFERENCIA_STRING11 later returns "" for it rather than "Vazio".
    ''' </summary>
    Shared Function ACTUALIZAR_PREFERENCIA_STRING(ByVal St50 As String, ByVal Nome_da_Constante50 As String, ByVal Novo_Valor50 As String) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso50 As Boolean = False
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String

        Try
        St_F = "UPDATE tbConfVariaveisstring SET Valor= ? where Nome = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Valor", If(Novo_Valor50, String.Empty))
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Constante50, String.Empty))

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso50
        Else
            Fez_Com_sucesso50 = True
            Return Fez_Com_sucesso50
        End If
        Finally
            ConexF.Close()
        End Try

    End Function


    ''' <summary>
    ''' Esta função altera o valor de um certo número de constantes 
    ''' agrupadas de um dado grupo...(coluna Grupo)
    ''' atribuindo a todas essas variáveis o mesmo
    ''' valor Novo_Valor50 na coluna Valor
    ''' essas variáveis têm que pertencer todas a um certo grupo...
    ''' 
    ''' </summary>
    ''' <param name="St50">STRING de Conexào ao DB</param>
    ''' <param name="Nome_grupo50">Nome do Grupo ExstratoIva, Moeda etc...</param>
    ''' <param name="Novo_Valor50">Actualiza o Valor em sí....</param>
    ''' <returns></returns>
    ''' <remarks>Versão 1.0  Alpha</remarks>
    Shared Function ZERRAR_GRUPO_DE_PREFERENCIAS_STRING(ByVal St50 As String, ByVal Nome_grupo50 As String, ByVal Novo_Valor50 As String) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso50 As Boolean = False
        ' Sets the same text in Valor for every row of tbConfVariaveisstring whose Grupo matches.
        ' Returns True when any number of rows changed, and False for an unknown group.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String

        Try
        St_F = "UPDATE tbConfVariaveisstring SET Valor= ? where Grupo = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Valor", If(Novo_Valor50, String.Empty))
        ComandF.Parameters.AddWithValue("@Grupo", If(Nome_grupo50, String.Empty))

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso50
        Else
            Fez_Com_sucesso50 = True
            Return Fez_Com_sucesso50
        End If
        Finally
            ConexF.Close()
        End Try

    End Function

    ''' <param name="St50">String de conexão ao DB</param>
    ''' <param name="Nome_da_Constante50">Nome da Constante</param>
    ''' <param name="Novo_Valor50">Novo Valor A Actualizar</param>
    ''' <returns>True ou False</returns>
    ''' <remarks></remarks>
    Shared Function ACTUALIZAR_PREFERENCIA_STRING_BIG(ByVal St50 As String, ByVal Nome_da_Constante50 As String, ByVal Novo_Valor50 As Object) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso50 As Boolean = False
        ' Writes into tbConfVariaveisStringRich. Any object is accepted and stored as its text.
        Dim ConexF As New OleDbConnection 'Use SqlClient.SqlConnection if necessary.
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String

        Try
        St_F = "UPDATE tbConfVariaveisStringRich SET Valor= ? where Nome = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ' Concatenating with "" turns Nothing into an empty string and any other value into its
        ' text form. Numbers and dates take the current culture's format, so 1.5 may be stored as
        ' "1,5".
        ComandF.Parameters.AddWithValue("@Valor", "" & Novo_Valor50)
        ComandF.Parameters.AddWithValue("@Nome", If(Nome_da_Constante50, String.Empty))

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso50
        Else
            Fez_Com_sucesso50 = True
            Return Fez_Com_sucesso50
        End If
        Finally
            ConexF.Close()
        End Try

    End Function
    ''' <summary>
    ''' Group form of ACTUALIZAR_PREFERENCIA_STRING_BIG: every row of tbConfVariaveisStringRich in
    ''' the given Grupo gets the same text.
    ''' </summary>
    Shared Function ZERRAR_PREFERENCIAS_BIG(ByVal St50 As String, ByVal Nome_grupo50 As String, ByVal Novo_Valor50 As Object) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso50 As Boolean = False
        Dim ConexF As New OleDbConnection 'Use SqlClient.SqlConnection if necessary.
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String

        Try
        St_F = "UPDATE tbConfVariaveisStringRich SET Valor= ? where Grupo = ?"

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF
        ComandF.Parameters.AddWithValue("@Valor", "" & Novo_Valor50)
        ComandF.Parameters.AddWithValue("@Grupo", If(Nome_grupo50, String.Empty))

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso50
        Else
            Fez_Com_sucesso50 = True
            Return Fez_Com_sucesso50
        End If
        Finally
            ConexF.Close()
        End Try

    End Function

    ''' <summary>
    ''' Esta função faz a reposição de todas as preferências
    ''' Boleanas apenas com o nome INICIALIZAÇÃO para o Grupo
    ''' Serve tabelas de precos... no inicio...
    ''' Com isto consegue-se por exemplo repor as tabelas 
    ''' (eliminando assim o conteúdo da Base de Dados)
    ''' anteriormente guardada
    ''' </summary>
    ''' <param name="St50">Coneção a DB</param>
    ''' <returns>Retorna True or False</returns>
    ''' <remarks>Versão Alpha 1.0</remarks>
    Shared Function ZERRAR_PREFERENCIAS_BOOLEANAS(ByVal St50 As String) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso As Boolean = False
        ' Sets every Yes/No setting in group 'Inicializacao' to False. The group is fixed in the
        ' SQL with no accents, so only rows stored with that spelling are reset. Returns False if
        ' that group has no rows.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String

        Try
        St_F = "UPDATE tbConfVariveisBoleanas SET Valor= False where Grupo = 'Inicializacao'"


        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso
        Else
            Fez_Com_sucesso = True
            Return Fez_Com_sucesso
        End If
        Finally
            ConexF.Close()
        End Try

    End Function
    ''' <summary>
    ''' esta Função segue o mesmo padrão que a anterior
    ''' Mas em vez de Zerar significa CHeia as Preferências boleanas no
    ''' grupo Automáticas afim de dizer que não houve acessos indevidos no sentido de 
    ''' FICAR NO MODO MANUAL
    ''' </summary>
    ''' <param name="St50"></param>
    ''' <returns></returns>
    ''' <remarks>Versão 1.0 Alpha</remarks>
    Shared Function ZERRAR_PREFERENCIAS_BOOLEANAS_ACTIVAS1(ByVal St50 As String) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Fez_Com_sucesso As Boolean = False
        ' Despite the ZERRAR name, this sets Valor to True for every Yes/No setting in group
        ' 'AutoActivas'. Returns False if that group has no rows.
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String

        Try
        St_F = "UPDATE tbConfVariveisBoleanas SET Valor= True where Grupo = 'AutoActivas'"


        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso
        Else
            Fez_Com_sucesso = True
            Return Fez_Com_sucesso
        End If
        Finally
            ConexF.Close()
        End Try

    End Function
        ''' <summary>
    ''' Funçãozinha que faz Reset (zerra) as preferência Datas
    ''' Serve para guardar os estados de Primeira corrida
    ''' E assim as tabelas correm de novo e carregadas de valores
    ''' Padrão criados pelo programa...
    ''' Força as tabelas a repovoarem-se ao programa voltar a correr.
    ''' </summary>
    ''' <param name="St50"></param>
    ''' <returns>seja True ou False</returns>
    ''' <remarks>Versão 1.0 Alpha</remarks>
    Shared Function ZERRAR_PREFERENCIAS_DATAS(ByVal St50 As String) As Boolean
        'Actualiza o valor na Tabela da Base de Dados
        Dim Data_Actual_73_33 As DateTime = Now
        ' Stamps every row of tbConfVariveisDatas in group 'Inicializacao' with one moment, taken
        ' from Now before the query, so all rows get the same value.
        Dim Fez_Com_sucesso As Boolean = False
        Dim ConexF As New OleDbConnection
        Dim ComandF As New OleDbCommand 'Instaciamos um objecto OleDbCommand

        ConexF.ConnectionString = St50
        ConexF.Open()

        Dim LeitorF As OleDbDataReader 'DEclaramos com Data Reaader...
        Dim St_F As String
        Dim k As String = " where Grupo = 'Inicializacao'"
        ' The date is written into the SQL as text in the current culture's format and parsed back
        ' by Access CDATE. Both sides must read day and month in the same order for the stored
        ' date to be right.
        Try
        St_F = "UPDATE tbConfVariveisDatas SET Valor= CDATE('" & Data_Actual_73_33 & "')" & k & ""

        ComandF.CommandText = St_F
        ComandF.CommandType = CommandType.Text
        ComandF.Connection = ConexF

        LeitorF = ComandF.ExecuteReader

        Dim Alteracoes_FFF As Integer = LeitorF.RecordsAffected
        ''''''''
        If Alteracoes_FFF < 1 Then
            Return Fez_Com_sucesso
        Else
            Fez_Com_sucesso = True
            Return Fez_Com_sucesso
        End If
        Finally
            ConexF.Close()
        End Try

    End Function

End Class
