' Maintains the tbEmpresas register of companies through OleDb and writes each company's name and
' tax number into its own parameter database. The database methods each open a connection from the
' string they are given, run a command, read the affected row count or the rows, and close the
' connection. GRAVAR_REGISTO inserts or renames a company, and BUSCAR_UMA_EMPRESA and LISTAR read
' companies back. PADRONIZAR_UMA_EMPRESA marks one company as default and then calls
' DESPADRONIZAR_TODAS_EMPRESAS to clear the rest. GRAVAR_DADOS_INICIAIS_DA_EMPRESA11 writes to a
' separate database whose path comes from BUSCAR_STRING_DE_CONEXAO_da_empresa_x.
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class MultiEmpresa

    Public Property CodigoEmpresa As String
    Public Property NomeEmpresa As String
    Public Property NIF As String
    ''' <summary>
    ''' BUSCAR_STRING_DE_CONEXAO_da_empresa_x turns this folder name into the company's database
    ''' path. GRAVAR_REGISTO sets it to the NIF, or to System32 for a default company.
    ''' </summary>
    Public Property CaminhoWindows As String
    Public Property DataRegisto As Date
    Public Property DataHoraRegisto As DateTime
    Public Property EhPadrao As Boolean
    Public Property EstaActivada As Boolean
    ''' <summary>
    ''' An IdEmpresa50 equal to NOVO in any case inserts a new row and returns True once the insert
    ''' runs. Any other value is taken as an existing CodigoEmpresa whose name and NIF are updated,
    ''' and that path returns True only when exactly one row changed. Database errors propagate in
    ''' both paths.
    ''' </summary>
    Public Shared Function GRAVAR_REGISTO(St50 As String, EhPadrao50 As Boolean, IdEmpresa50 As String, NomeEmpresa50 As String, Nif50 As String) As Boolean
        If UCase(IdEmpresa50) = "NOVO" Then
            Dim Estado_Inicial As Boolean = True
            Dim Data_de_Registo_inicial As Date = Now.Date
            Dim Hora_de_Registo_inicial As Date = Now
            Dim WindowFolder As String = Nif50
            If EhPadrao50 = True Then
                WindowFolder = "System32"
            End If
            ' The new code is the next number for tbEmpresas.Numeracao, turned into text of length
            ' 2 by Numeros and prefixed with AAM. The number itself is also stored in Numeracao.
            Dim Numero_da_nova_empresa = Buscas.BUSCAR_NOVA_NUMERACAO(St50, "tbEmpresas", "Numeracao")
            Dim Nui = Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Numero_da_nova_empresa, 2)
            Dim nuiSTR = "AAM" & Nui


            Dim Conexao As New OleDb.OleDbConnection
            Dim Comando As New OleDb.OleDbCommand
            Conexao.ConnectionString = St50
            Conexao.Open()
            Dim Reader As OleDb.OleDbDataReader
            Dim Camp = "Numeracao, CodigoEmpresa, NomeEmpresa, NIF,"
            Dim Camp2 = "CaminhoWindows, DataRegisto, DataHoraRegisto, EhPadrao,"
            Dim Camp3 = "EstaActivada"

            Dim CampD As String

            ' Numeracao, the code, both dates and EhPadrao are written straight into the SQL text:
            ' the dates use the current culture's format and the Booleans become True or False.
            ' Only the name, NIF and folder go in as parameters.
            Dim Valo = Numero_da_nova_empresa & ", '" & nuiSTR & "', ?, ?,"
            Dim Valo2 = "?, '" & Data_de_Registo_inicial & "', '" & Hora_de_Registo_inicial & "', " & EhPadrao50 & ","
            Dim Valo3 As String = Estado_Inicial
            If Valo3 Is Nothing Then
                Valo3 = ""
            End If
            If Valo3 Is Nothing Then
                Valo3 = ""
            End If
            Dim ValoD As String

            CampD = Camp & Camp2 & Camp3
            ValoD = Valo & Valo2 & Valo3
            Dim SQl = "INSERT INTO " & "tbEmpresas" & " (" & CampD & ") VALUES (" & ValoD & ")"
            Comando.CommandText = SQl
            Comando.CommandType = CommandType.Text
            Comando.Connection = Conexao
            ' OleDb matches ? placeholders by position, not by name, so these three must be added
            ' in the order the placeholders appear: name, NIF, folder.
            Comando.Parameters.AddWithValue("?", If(NomeEmpresa50, ""))
            Comando.Parameters.AddWithValue("?", If(Nif50, ""))
            Comando.Parameters.AddWithValue("?", If(WindowFolder, ""))
            Try
                Reader = Comando.ExecuteReader
            Finally
                Conexao.Close()
            End Try
            Return True
        Else
            Dim Conexao As New OleDb.OleDbConnection
            Dim Comando As New OleDb.OleDbCommand
            Conexao.ConnectionString = St50
            Conexao.Open()
            Dim Reader As OleDb.OleDbDataReader
            Dim CampD = "NomeEmpresa = ?, NIF = ?"
            Dim SQl = "UPDATE " & "tbEmpresas" & " SET " & CampD & " WHERE CodigoEmpresa = ?"
            Comando.CommandText = SQl
            Comando.CommandType = CommandType.Text
            Comando.Connection = Conexao
            Comando.Parameters.AddWithValue("?", If(NomeEmpresa50, ""))
            Comando.Parameters.AddWithValue("?", If(Nif50, ""))
            Comando.Parameters.AddWithValue("?", If(IdEmpresa50, ""))
            Reader = Comando.ExecuteReader
            Dim Record = Reader.RecordsAffected
            Conexao.Close()
            If Record = 1 Then
                Return True
            Else
                Return False
            End If

        End If
    End Function
    ''' <summary>
    ''' Opens the company's own database from its folder name and sets Designacao and Contribuinte
    ''' on every row of tb00ParametrosEmpresa, since the UPDATE has no WHERE clause. It returns True
    ''' whatever number of rows changed, and errors propagate.
    ''' </summary>
    Public Shared Function GRAVAR_DADOS_INICIAIS_DA_EMPRESA11(PastaWindows50 As String, Nome50 As String, Nif50 As String) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = BUSCAR_STRING_DE_CONEXAO_da_empresa_x(PastaWindows50)
        Conexao.Open()
        Dim Reader As OleDb.OleDbDataReader
        Dim CampD = "Designacao = ?, Contribuinte = ?"
        Dim SQl = "UPDATE " & "tb00ParametrosEmpresa" & " SET " & CampD & ""
        Comando.CommandText = SQl
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(Nome50, ""))
        Comando.Parameters.AddWithValue("?", If(Nif50, ""))
        Reader = Comando.ExecuteReader
        Dim Record = Reader.RecordsAffected
        Conexao.Close()
        If Record = 1 Then
            Return True
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' For folder "123" the data source is C:\Wimdows\123\Dados\Bancos/jalnevan.accdb, opened with
    ''' the ACE 12.0 provider.
    ''' </summary>
    Public Shared Function BUSCAR_STRING_DE_CONEXAO_da_empresa_x(CaminhoDapastaWindows50 As String) As String
        Dim Caminho_da_Bd = "C:\Wimdows\" & CaminhoDapastaWindows50 & "\Dados\Bancos/jalnevan.accdb"

        BUSCAR_STRING_DE_CONEXAO_da_empresa_x = "Provider='Microsoft.ACE.OLEDB.12.0';Data Source='" & Caminho_da_Bd & "'"
        Return BUSCAR_STRING_DE_CONEXAO_da_empresa_x
    End Function
    ''' <summary>
    ''' An unknown code gives Nothing. Null columns become "Vazio", the current date or time, or False.
    ''' </summary>
    Public Shared Function BUSCAR_UMA_EMPRESA(St50 As String, IdEmpresa50 As String) As MultiEmpresa
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Dim Reader As OleDb.OleDbDataReader

        Dim CampD = "CodigoEmpresa, NomeEmpresa, NIF, CaminhoWindows, DataRegisto, DataHoraRegisto, EhPadrao, EstaActivada"
        Dim SQlx = "SELECT " & CampD & " FROM " & "tbEmpresas" & " WHERE CodigoEmpresa = ?"

        Dim SQl = SQlx
        Comando.CommandText = SQl
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdEmpresa50, ""))
        Reader = Comando.ExecuteReader
        ' A code with no row gives Nothing.
        If Not Reader.Read() Then
            Conexao.Close()
            Return Nothing
        End If
        Dim RESULTADO1 = New MultiEmpresa

        RESULTADO1.CodigoEmpresa = If(IsDBNull(Reader("CodigoEmpresa")), "Vazio", Reader("CodigoEmpresa").ToString)
        RESULTADO1.NomeEmpresa = If(IsDBNull(Reader("NomeEmpresa")), "Vazio", Reader("NomeEmpresa").ToString)
        RESULTADO1.NIF = If(IsDBNull(Reader("NIF")), "Vazio", Reader("NIF").ToString)
        RESULTADO1.CaminhoWindows = If(IsDBNull(Reader("CaminhoWindows")), "Vazio", Reader("CaminhoWindows").ToString)
        ' Dates and flags are read as text and then converted back to Date and Boolean, so reading
        ' the dates depends on the current culture's date format.
        RESULTADO1.DataRegisto = If(IsDBNull(Reader("DataRegisto")), Now.Date, Reader("DataRegisto").ToString)
        RESULTADO1.DataHoraRegisto = If(IsDBNull(Reader("DataHoraRegisto")), Now, Reader("DataHoraRegisto").ToString)
        RESULTADO1.EhPadrao = If(IsDBNull(Reader("EhPadrao")), False, Reader("EhPadrao").ToString)

        RESULTADO1.EstaActivada = If(IsDBNull(Reader("EstaActivada")), False, Reader("EstaActivada").ToString)

        Conexao.Close()

        Return RESULTADO1

    End Function
    ''' <summary>
    ''' Reads every code ordered by NomeEmpresa, then loads each company with BUSCAR_UMA_EMPRESA,
    ''' which opens a second connection for each row while this reader is still open. The list keeps
    ''' that name order, and an empty table gives an empty list.
    ''' </summary>
    Public Shared Function LISTAR(String_de_Conexao50 As String) As List(Of MultiEmpresa)
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = String_de_Conexao50
        Conexao.Open()
        Dim Reader As OleDb.OleDbDataReader

        Dim CampD = "CodigoEmpresa"
        Dim SQlx = "SELECT " & CampD & " FROM " & "tbEmpresas" & " ORDER BY NomeEmpresa"

        Dim SQl = SQlx
        Comando.CommandText = SQl
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Reader = Comando.ExecuteReader
        Dim Lista As New List(Of MultiEmpresa)
        Dim Contador = 0
        Dim Temporario As MultiEmpresa
        Try
            Do While Reader.Read
                Temporario = New MultiEmpresa
                Temporario = BUSCAR_UMA_EMPRESA(String_de_Conexao50, Reader(0))
                Lista.Add(Temporario)
            Loop
        Finally
            Conexao.Close()
        End Try
        Return Lista
    End Function
    ''' <summary>
    ''' Activar50 is written into the SQL as True or False, and only the code is passed as a
    ''' parameter. The method returns True whether or not a row matched.
    ''' </summary>
    Public Shared Function ACTIVAR_OU_DESACTIVAR_EMPRESA(StCon50 As String, IdEmpresa50 As String, Activar50 As Boolean) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StCon50
        Conexao.Open()
        Dim Reader As OleDb.OleDbDataReader
        Dim CampD = "EstaActivada = " & Activar50 & ""
        Dim SQl = "UPDATE " & "tbEmpresas" & " SET " & CampD & "" & " WHERE CodigoEmpresa = ?"
        Comando.CommandText = SQl
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdEmpresa50, ""))
        Reader = Comando.ExecuteReader
        Dim Record = Reader.RecordsAffected
        Conexao.Close()
        If Record = 1 Then
            Return True
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Sets the chosen company as default first. Only if exactly one row changed does it clear
    ''' EhPadrao on every other code, leaving that company as the only default. An unknown code
    ''' changes nothing and returns False.
    ''' </summary>
    Public Shared Function PADRONIZAR_UMA_EMPRESA(StCon50 As String, IdEmpresa50 As String) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StCon50
        Conexao.Open()
        Dim Reader As OleDb.OleDbDataReader
        Dim CampD = "EhPadrao = True"
        Dim SQl = "UPDATE " & "tbEmpresas" & " SET " & CampD & "" & " WHERE CodigoEmpresa = ?"
        Comando.CommandText = SQl
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdEmpresa50, ""))
        Reader = Comando.ExecuteReader
        Dim Record = Reader.RecordsAffected
        Conexao.Close()
        If Record = 1 Then
            DESPADRONIZAR_TODAS_EMPRESAS(StCon50, IdEmpresa50)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Clears EhPadrao on every row whose code differs from IdEmpresa50 and leaves the given
    ''' company as it is. Returns True whatever the number of rows changed.
    ''' </summary>
    Public Shared Function DESPADRONIZAR_TODAS_EMPRESAS(StCon50 As String, IdEmpresa50 As String) As Boolean
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = StCon50
        Conexao.Open()
        Dim Reader As OleDb.OleDbDataReader
        Dim CampD = "EhPadrao = False"
        Dim SQl = "UPDATE " & "tbEmpresas" & " SET " & CampD & "" & " WHERE CodigoEmpresa <> ?"
        Comando.CommandText = SQl
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Comando.Parameters.AddWithValue("?", If(IdEmpresa50, ""))
        Reader = Comando.ExecuteReader
        Dim Record = Reader.RecordsAffected
        Conexao.Close()
        If Record = 1 Then
            Return True
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' COUNT over CodigoEmpresa counts the rows with a non-null code and gives 0 for an empty
    ''' table. The Object read from the first column is converted to Integer on return.
    ''' </summary>
    Public Shared Function QUANTAS_EMPRESAS_TEMOS(St50 As String) As Integer
        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()

        Dim SQL = "SELECT COUNT(CodigoEmpresa) FROM " & "tbEmpresas"
        Comando.CommandText = SQL
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim Leitor As OleDbDataReader


        Leitor = Comando.ExecuteReader


        Leitor.Read()
        Dim Resultado = Leitor(0)


        Conexao.Close()

        Return Resultado

    End Function
End Class
