' Creates tables in a Microsoft Access database through OLE DB and checks whether a table exists.
' Each shared function receives a full connection string, opens its own connection and closes it
' again, so no state is kept between calls. The three creation functions send a CREATE TABLE
' statement written in Access DDL and return True on success. On an exception they show the error
' text in a message box and return False. The existence check shows nothing and returns False on
' any failure.
Imports System.Data.OleDb


Public Class TabelaDoAccess
    'Banco de dados da EMPRESA
    'Function irá criar a tabela
    Public Shared Function CRIAR_TABELA_EMPRESAS(ByVal St50 As String) As Boolean


        ' There is no existence check here. If tbEmpresas already exists, CREATE TABLE fails, the
        ' error text is shown and False is returned.
        'Criando a conexão com o OLEDBConnection
        Dim objConexao As New OleDbConnection
        Try

            objConexao.ConnectionString = St50


            'Abre a conexão
            objConexao.Open()


            ' The column types TEXT(n), YESNO, DATETIME and MEMO are Access type names. No primary
            ' key or index is declared, and Numeracao is a plain INTEGER, not an auto-number, so
            ' any numbering has to be supplied by whoever inserts rows.
            Dim Strr As String = ""
            Strr = Strr & "CREATE TABLE tbEmpresas ("
            Strr = Strr & "Numeracao INTEGER,"
            Strr = Strr & "CodigoEmpresa TEXT(25),"
            Strr = Strr & "NomeEmpresa TEXT(200),"
            Strr = Strr & "NIF TEXT(50), "
            Strr = Strr & "CaminhoWindows TEXT(100),"
            Strr = Strr & "DataRegisto DATETIME, "
            Strr = Strr & "DataHoraRegisto DATETIME,"
            Strr = Strr & "EhPadrao YESNO, "
            Strr = Strr & "EstaActivada YESNO"
            Strr = Strr & ")"


            Dim objcomando As New OleDbCommand()
            objcomando.Connection = objConexao
            objcomando.CommandType = CommandType.Text
            objcomando.CommandText = Strr


            'Rodar o comando SQL para criar tabela no banco de dados
            objcomando.ExecuteNonQuery()


            objConexao.Close()

            Return True


        Catch ex As Exception

            ' Close may be called on a connection that never opened. This path therefore works
            ' whether the exception came from Open or from ExecuteNonQuery.
            objConexao.Close()
            MsgBox(ex.Message)
            Return False

        End Try


    End Function

    'Esta funçaô cria uma tabela para guardar os REGISTOS DO LINCENCIAMENTO
    Public Shared Function CRIAR_TABELA_HISTORICO_DE_LICENCAS(ByVal St50 As String) As Boolean


        Try

            'Criando a conexão com o OLEDBConnection
            Dim objConexao As New OleDbConnection
            objConexao.ConnectionString = St50


            'Abre a conexão
            objConexao.Open()


            Dim Strr As String = ""
            Strr = Strr & "CREATE TABLE tb00HistoricoLicenciamentos ("
            Strr = Strr & "Numeracao INTEGER,"
            Strr = Strr & "IdHistoricoLecenciamento TEXT(25),"
            ' MEMO is used instead of TEXT(n) because Access limits TEXT columns to 255
            ' characters, and MEMO can hold longer serial strings.
            Strr = Strr & "Serial MEMO,"
            Strr = Strr & "DataHoraRegisto DATETIME,"
            Strr = Strr & "CodigoDoModulo TEXT(25),"
            Strr = Strr & "Username TEXT(100)"
            Strr = Strr & ")"


            Dim objcomando As New OleDbCommand()
            objcomando.Connection = objConexao
            objcomando.CommandType = CommandType.Text
            objcomando.CommandText = Strr


            'Rodar o comando SQL para criar tabela no banco de dados
            objcomando.ExecuteNonQuery()


            objConexao.Close()

            Return True


        Catch ex As Exception

            MsgBox(ex.Message)
            Return False

        End Try


    End Function

    ''' <summary>
    ''' The table is created only when GetSchema shows it is missing. Repeated calls therefore
    ''' succeed, and True means the table exists afterwards, whether it was just created or was
    ''' already there.
    ''' </summary>
    Public Shared Function CRIAR_TABELA_DE_ENDERECOS_MAC(ByVal St50 As String) As Boolean

        Try

            Dim objConexao As New OleDbConnection(St50)
            objConexao.Open()

            Dim tabelaExiste As Boolean = False
            Dim objtabela As DataTable = objConexao.GetSchema("Tables")

            For Each linha As DataRow In objtabela.Rows
                ' Both sides are compared in upper case, so the match ignores the case Access used
                ' when it stored the name. The loop stops at the first hit.
                If linha("TABLE_NAME").ToString().ToUpper() = "TB00MACREGISTOS" Then
                    tabelaExiste = True
                    Exit For
                End If
            Next

            If Not tabelaExiste Then
                Dim Strr As String = ""
                Strr = Strr & "CREATE TABLE tb00MacRegistos ("
                Strr = Strr & "MacAddress TEXT(100),"
                Strr = Strr & "MacFormatadoAddress TEXT(100),"
                Strr = Strr & "MatherBoard TEXT(100),"
                Strr = Strr & "HdID TEXT(100),"
                Strr = Strr & "BiosId TEXT(100),"
                Strr = Strr & "PcNameId TEXT(100),"
                Strr = Strr & "DataRegisto DATETIME"
                Strr = Strr & ")"

                Dim objcomando As New OleDbCommand
                objcomando.Connection = objConexao
                objcomando.CommandType = CommandType.Text
                objcomando.CommandText = Strr

                objcomando.ExecuteNonQuery()
            End If

            objConexao.Close()

            Return True


        Catch ex As Exception

            MsgBox(ex.Message)
            Return False

        End Try


    End Function


    ''' <summary>
    ''' The four restrictions are catalog, schema, table name and table type. Passing "TABLE" leaves
    ''' out views and system tables, so only user tables of that name count.
    ''' </summary>
    Public Shared Function ESTA_TABELA_EXISTE_NO_BANCO_DE_DADOS(ByVal St50 As String, ByVal NomeTabela50 As String) As Boolean
        Dim connection As New OleDbConnection(St50)

        Try
            connection.Open()

            Dim restrictions() As String = {Nothing, Nothing, NomeTabela50, "TABLE"}
            Dim schemaTable As DataTable = connection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, restrictions)

            Return (schemaTable IsNot Nothing AndAlso schemaTable.Rows.Count > 0)

        Catch ex As Exception
            ' A bad connection string or an unreachable file also ends here. False therefore means
            ' either "not found" or "could not check".
            Return False
        Finally
            ' The state check avoids closing a connection whose Open call threw.
            If connection.State = ConnectionState.Open Then
                connection.Close()
            End If
        End Try
    End Function

End Class
