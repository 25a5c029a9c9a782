' Reads module names and codes from the tbmodulosdojalnevan table over MySQL, using the connection
' string built by ConectorAccess.CRIAR_STRING_DE_CONEXAO. Each query function opens its own
' connection and closes it in a Finally block, so no connection state is kept between calls. The
' two lookup functions translate between DesignacaoDoAplicativo and CodigoModulo. When nothing
' matches, they show a message box and return the text "Vazio".
Imports System.Data.OleDb
Imports Torvalor
Imports Torvalor.ACCESS
Imports MySql.Data.MySqlClient

''' <summary>
''' Holds a module's licence data. The shared functions query the tbmodulosdojalnevan table through
''' MySQL Connector/NET.
''' </summary>
Public Class ModuloDoJalnevan

    Public Property CodigoLicenca As String
    Public Property CodigoModulo As String
    Public Property NomeDoModulo As String
    Public Property ApelidoDoModulo As String
    Public Property Telefone As String
    Public Property Email As String
    Public Property EstadoDeActivado As Boolean

    Public Shared Function BUSCAR_UM_FUNCIONARIO_POR_CODIGO_OU_USERNAME(IdLicenca50 As String) As LicencaDoAplicativo

    End Function

    Public Shared Function LISTAR_NOMES_DE_MODULOS() As List(Of String)

        Dim stringDeConexao As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO

        ' Open is called before Try, so a failed connection throws straight to the caller with
        ' nothing left to close.
        Dim Conexao As New MySqlConnection(stringDeConexao)
        Conexao.Open()
        Dim reader As MySqlDataReader = Nothing
        Try

        Dim colunas As String = "DesignacaoDoAplicativo"
        Dim tabela As String = "tbmodulosdojalnevan"
        ' With an empty condition the query has no WHERE or ORDER BY, so every row is returned in
        ' whatever order the server yields.
        Dim condicao As String = ""

        Dim consulta As String = "SELECT " + colunas + " FROM " + tabela + condicao + ""
        Dim comando As New MySqlCommand(consulta, Conexao)
        reader = comando.ExecuteReader()

        Dim listaDeNomes As New List(Of String)
        Dim nome As String
        While reader.Read

            ' ToString turns a NULL designation (DBNull) into an empty string rather than
            ' throwing, so such a row adds "" to the list.
            nome = reader("DesignacaoDoAplicativo").ToString
            listaDeNomes.Add(nome)

        End While

            Return listaDeNomes
        Finally
            ' The reader is closed before the connection; it stays Nothing if ExecuteReader threw.
            If reader IsNot Nothing Then reader.Close()
            Conexao.Close()
        End Try


    End Function


    Public Shared Function BUSCAR_CODIGO_POR_NOME(Nome_da_Licenca50 As String) As String
        Dim stringDeConexao As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO

        Dim Conexao As New MySqlConnection(stringDeConexao)
        Conexao.Open()
        Try

        Dim colunas As String = "tbmodulosdojalnevan.CodigoModulo"
        Dim tabela As String = "tbmodulosdojalnevan"
        ' The name is bound as the @Nome parameter instead of being concatenated into the query
        ' text.
        Dim condicao As String = " WHERE DesignacaoDoAplicativo = @Nome"

        Dim consulta As String = "SELECT " + colunas + " FROM " + tabela + condicao + ""
        Dim comando As New MySqlCommand(consulta, Conexao)
        comando.Parameters.AddWithValue("@Nome", Nome_da_Licenca50)
        Dim reader As MySqlDataReader = comando.ExecuteReader()

        ' "Vazio" is the value returned when no row matches, so a caller tests for this text
        ' rather than for Nothing.
        Dim codigo As String = "Vazio"
        If reader.HasRows Then
            ' If several rows share the name, each Read overwrites codigo, so the last row
            ' returned wins.
            While reader.Read
                codigo = reader("CodigoModulo").ToString

            End While
        Else
            ' The message box is shown from inside the data function and is modal, so the call
            ' blocks until the user dismisses it and then returns "Vazio".
            MessageBox.Show("Não encontramos o codigo do Módulo  " + Nome_da_Licenca50)
        End If

            Return codigo
        Finally
            Conexao.Close()
        End Try
    End Function

    ''' <summary>
    ''' Mirrors BUSCAR_CODIGO_POR_NOME: the argument is matched against CodigoModulo and the
    ''' designation is returned, with the same "Vazio" and last-row-wins rules.
    ''' </summary>
    Public Shared Function BUSCAR_NOME_POR_CODIGO(Nome_da_Licenca50 As String) As String
        Dim stringDeConexao As String = ConectorAccess.CRIAR_STRING_DE_CONEXAO

        Dim Conexao As New MySqlConnection(stringDeConexao)
        Conexao.Open()
        Try

        Dim colunas As String = "tbmodulosdojalnevan.DesignacaoDoAplicativo"
        Dim tabela As String = "tbmodulosdojalnevan"
        Dim condicao As String = " WHERE CodigoModulo = @Codigo"

        Dim consulta As String = "SELECT " + colunas + " FROM " + tabela + condicao + ""
        Dim comando As New MySqlCommand(consulta, Conexao)
        comando.Parameters.AddWithValue("@Codigo", Nome_da_Licenca50)
        Dim reader As MySqlDataReader = comando.ExecuteReader()

        Dim nome As String = "Vazio"
        If reader.HasRows Then
            While reader.Read
                nome = reader("DesignacaoDoAplicativo").ToString

            End While
        Else
            MessageBox.Show("Não encontramos o codigo do Módulo  " + Nome_da_Licenca50)
        End If

            Return nome
        Finally
            Conexao.Close()
        End Try
    End Function


    Public Shared Function ADICIONAR(ChavePublica50 As String, NIF50 As String, FacturaAGT50 As String, IdModulo50 As String, Dias50 As String, Maquinas50 As String, Username50 As String, Telefone50 As String, EmailDoCliente50 As String) As String

    End Function

    Public Shared Function ESTE_USUARIO_EXISTE(User50 As String, Senha50 As String) As Boolean

    End Function

End Class
