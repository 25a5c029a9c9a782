' Looks up, tests and updates licence records in MySQL through shared functions. Most of them take
' the connection string from Conector, open their own connection, run one parameterized command
' and close it, so no state is shared between calls and they need no particular call order.
' BUSCAR_LICENCA_POR_CODIGO returns an instance of this same class filled from one row, so the
' class is also the data holder for a licence. The other functions answer yes/no questions:
' whether the server is reachable, whether an activation update changed a row, and whether a NIF
' matches licences by count.
Imports MySql.Data.MySqlClient

Public Class ConexaoComMYSQL

    ''' <summary>
    ''' These properties hold one licence row as read by BUSCAR_LICENCA_POR_CODIGO, and they stay
    ''' Nothing when no row matched.
    ''' </summary>
    Public Property CodigoLicenca As String
    Public Property SerialDaLicenca As String
    Public Property CodigoVerificacao As String
    Public Property Telefone As String
    Public Property UsernameAtendente As String
    Public Property CodigoModulo As String
    Public Property NifDaLicencaNoBancoDedados As String


    ''' <summary>
    ''' Never returns Nothing: when the code matches no row, the caller gets an instance whose
    ''' properties are all Nothing, so callers must test a property such as CodigoLicenca. If
    ''' several rows match, each Read overwrites the properties and the last row read wins.
    ''' </summary>
    Public Shared Function BUSCAR_LICENCA_POR_CODIGO(ByVal IdLicenca50 As String) As ConexaoComMYSQL

        Dim CaminhoBD As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(CaminhoBD)
        Conexao.Open()

        ' Each fragment except the last ends with a comma, so plain concatenation gives a valid
        ' column list, e.g. "...CodigoLicenca,tb00licencas.SerialDaLicenca,...".
        Dim Colunas1 As String = "tb00licencas.CodigoModuloNasLicencas, tb00licencas.CodigoLicenca,"
        Dim Colunas2 As String = "tb00licencas.SerialDaLicenca, tb00licencas.CodigoDeVerificacao,"
        Dim Colunas3 As String = "tb00licencas.TelefoneDoClienteNasLicencas, tb00licencas.NomeDeUsuarioNasLicencas,"
        Dim Colunas4 As String = "tb00licencas.NifDoClienteNasLicencas"
        Dim ListaDeColunas As String = Colunas1 + Colunas2 + Colunas3 + Colunas4
        Dim MinhaQuery As String = "SELECT " & ListaDeColunas & " FROM tb00licencas" &
        " WHERE tb00licencas.CodigoLicenca = @IdLicenca" & ""
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(MinhaQuery, Conexao)
        ' The code is bound as a parameter rather than placed in the SQL text.
        Comando.Parameters.AddWithValue("@IdLicenca", IdLicenca50)
        Dim Registro As MySqlDataReader = Comando.ExecuteReader()

        Dim Buscador As New ConexaoComMYSQL()
        If Registro.HasRows Then

            While Registro.Read()

                ' ToString on a NULL column (DBNull) yields an empty string, so a matched row
                ' never leaves these properties Nothing.
                Buscador.SerialDaLicenca = Registro("SerialDaLicenca").ToString()
                Buscador.CodigoVerificacao = Registro("CodigoDeVerificacao").ToString()
                Buscador.Telefone = Registro("TelefoneDoClienteNasLicencas").ToString()
                Buscador.UsernameAtendente = Registro("NomeDeUsuarioNasLicencas").ToString()
                Buscador.CodigoModulo = Registro("CodigoModuloNasLicencas").ToString()
                Buscador.CodigoModulo = Registro("CodigoModuloNasLicencas").ToString()
                Buscador.NifDaLicencaNoBancoDedados = Registro("NifDoClienteNasLicencas").ToString()

                Buscador.CodigoLicenca = Registro("CodigoLicenca").ToString()

            End While
        Else
        End If

        ' Close is reached only when no exception occurs; a failure in Open or ExecuteReader
        ' propagates to the caller.
        Conexao.Close()
        Return Buscador

    End Function

    ''' <summary>
    ''' Any exception from Open, including a malformed connection string, is caught and reported as
    ''' False.
    ''' </summary>
    Public Shared Function TESTAR_CONEXAO() As Boolean
        Dim CaminhoBD As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(CaminhoBD)
        Try
            Conexao.Open()
            Conexao.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Sets the activated flag to 1 and stores the MAC address on the row with the given licence
    ''' code. It returns True when ExecuteNonQuery reports at least one affected row and False when
    ''' the code matched nothing.
    ''' </summary>
    Public Shared Function ATUALIZAR_LICENCA(ByVal CodigoLicenca50 As String, ByVal EnderecoMAC80 As String) As Boolean

        Dim CaminhoBD As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(CaminhoBD)
        Conexao.Open()

        Dim Coisas As String = "LicencaActivada = 1, EnderecoMacDaLicenca = @EnderecoMAC"
        Dim Condicao As String = " WHERE tb00licencas.CodigoLicenca = @CodigoLicenca"
        Dim Script As String = "UPDATE tb00licencas SET " & Coisas & Condicao

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(Script, Conexao)
        Comando.Parameters.AddWithValue("@EnderecoMAC", EnderecoMAC80)
        Comando.Parameters.AddWithValue("@CodigoLicenca", CodigoLicenca50)
        Dim TotalDeLinhasAfectadas As Integer = Comando.ExecuteNonQuery()
        Dim Resposta As Boolean = False
        If TotalDeLinhasAfectadas > 0 Then
            Resposta = True
        Else
            Resposta = False
        End If
        Conexao.Close()
        Return Resposta
    End Function

    ''' <summary>
    ''' ExecuteScalar returns the single COUNT value, which is converted to Int32. For example, two
    ''' rows with this verification code and NIF whose flag is not 'Sim' give 2, so the function
    ''' returns True; zero rows give False.
    ''' </summary>
    Public Shared Function ESTE_NIF_TEM_LICENCA_ABERTA(ByVal NIF50 As String, ByVal Verificacao50 As String) As Boolean

        Dim CaminhoBD As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(CaminhoBD)
        Conexao.Open()

        Dim TotalFuncionarios As String = "COUNT(CodigoLicenca) AS TotalFuncionarios"
        Dim Tabela As String = "tblicencas"
        Dim Condicao As String = " WHERE CodigoDeVerificacao = @Verificacao AND NifDoCliente = @NIF AND LicencaActivada <> 'Sim'"
        Dim Script As String = "SELECT " & TotalFuncionarios & " FROM " & Tabela & Condicao

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(Script, Conexao)
        Comando.Parameters.AddWithValue("@Verificacao", Verificacao50)
        Comando.Parameters.AddWithValue("@NIF", NIF50)
        Dim TotalLicencasAbertas As Integer = Convert.ToInt32(Comando.ExecuteScalar)
        Dim Resposta As Boolean = False
        If TotalLicencasAbertas > 0 Then
            Resposta = True
        Else
            Resposta = False
        End If
        Conexao.Close()
        Return Resposta
    End Function

    ''' <summary>
    ''' Uses the same counting pattern to check whether the licence code is recorded against this
    ''' NIF; any count above zero gives True.
    ''' </summary>
    Public Shared Function ESTE_NIF_TEM_ESTA_LICENCA(NIF50 As String, ByVal IdLicenca50 As String) As Boolean
        Dim CaminhoBD As String = Conector.CRIAR_STRING_DE_CONEXAO()
        Dim Conexao As New MySqlConnection(CaminhoBD)
        Conexao.Open()

        Dim TotalFuncionarios As String = "COUNT(CodigoLicenca) AS TotalFuncionarios"
        Dim Tabela As String = "tb00licencas"
        Dim Condicao As String = " WHERE CodigoLicenca = @IdLicenca AND NifDoClienteNasLicencas = @NIF"
        Dim Script As String = "SELECT " & TotalFuncionarios & " FROM " & Tabela & Condicao

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand(Script, Conexao)
        Comando.Parameters.AddWithValue("@IdLicenca", IdLicenca50)
        Comando.Parameters.AddWithValue("@NIF", NIF50)
        Dim TotalLicencasAbertas As Integer = Convert.ToInt32(Comando.ExecuteScalar)
        Dim Resposta As Boolean = False
        If TotalLicencasAbertas > 0 Then
            Resposta = True
        Else
            Resposta = False
        End If
        Conexao.Close()
        Return Resposta
    End Function
End Class
