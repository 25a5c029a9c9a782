''' <summary>
''' Finds the largest value of a numeric column in a caller-named table and turns it into the next
''' code or number to issue. Each function opens its own OleDb connection from the string Navegacao
''' supplies, runs one MAX query, reads its single row and closes the connection; no state is shared
''' between calls.
''' </summary>
Public Class BuscaRapida


    ''' <summary>
    ''' Comprimento50 goes through CInt, so it must hold a whole number; the maximum read, or 0, is
    ''' padded to that length and placed after Prefixo50.
    ''' </summary>
    Shared Function BUSCAR_NOVO_CODIGO_PADRAO(Nome_da_Tabela50 As String, Prefixo50 As String, Comprimento50 As String) As String
        Dim CD1 As New System.Data.OleDb.OleDbConnection
        Dim CM1 As New System.Data.OleDb.OleDbCommand
        Dim DR1 As System.Data.OleDb.OleDbDataReader

        CD1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        CD1.Open()

        Dim SQL As String

        SQL = "SELECT MAX(Numeracao) FROM " & Nome_da_Tabela50 & ""
        CM1.CommandText = SQL
        CM1.CommandType = CommandType.Text
        CM1.Connection = CD1

        ' A failing query closes the connection here before the exception reaches the caller.
        Try
            DR1 = CM1.ExecuteReader
            DR1.Read()
        Catch
            CD1.Close()
            Throw
        End Try

        Dim Novo_Numero As Integer

        ' MAX over an empty table yields NULL, which GetInt32 cannot read, so the catch maps it to
        ' 0.
        Try
            Novo_Numero = DR1.GetInt32(0)
        Catch
            Novo_Numero = 0
        End Try

        CD1.Close()

        Dim Novo_Numero_STRING As String = Torvalor.Numeros.CONVERTER_NUMERO_INTEIRO_EM_STRING_E_DEFINIR_O_COMPRIMENTO(Novo_Numero, CInt(Comprimento50))

        Return Prefixo50 & Novo_Numero_STRING
    End Function

    Shared Function BUSCAR_NOVA_NUMERACAO_PADRAO(Nome_da_Tabela50 As String) As Integer
        Dim CD1 As New System.Data.OleDb.OleDbConnection
        Dim CM1 As New System.Data.OleDb.OleDbCommand
        Dim DR1 As System.Data.OleDb.OleDbDataReader

        CD1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        CD1.Open()

        Dim SQL As String

        SQL = "SELECT MAX(Numeracao) FROM " & Nome_da_Tabela50 & ""
        CM1.CommandText = SQL
        CM1.CommandType = CommandType.Text
        CM1.Connection = CD1

        Try
            DR1 = CM1.ExecuteReader
            DR1.Read()
        Catch
            CD1.Close()
            Throw
        End Try

        Dim Novo_Numero As Integer

        Try
            Novo_Numero = DR1.GetInt32(0)
        Catch
            Novo_Numero = 0
        End Try

        CD1.Close()

        ' Example: a largest Numeracao of 41 returns 42; an empty table returns 1.
        Return Novo_Numero + 1
    End Function
    ''' <summary>
    ''' Works like the Numeracao version, but the caller names the column.
    ''' </summary>
    Shared Function BUSCAR_NOVA_NUMERACAO_campo_especifico(Nome_da_Tabela50 As String, Um_Campo_Alvo50 As String) As Integer
        Dim CD1 As New System.Data.OleDb.OleDbConnection
        Dim CM1 As New System.Data.OleDb.OleDbCommand
        Dim DR1 As System.Data.OleDb.OleDbDataReader

        CD1.ConnectionString = Navegacao.BUSCAR_STRING_DE_CONEXAO()
        CD1.Open()

        Dim SQL As String

        SQL = "SELECT MAX(" & Um_Campo_Alvo50 & ") FROM " & Nome_da_Tabela50 & ""
        CM1.CommandText = SQL
        CM1.CommandType = CommandType.Text
        CM1.Connection = CD1

        Try
            DR1 = CM1.ExecuteReader
            DR1.Read()
        Catch
            CD1.Close()
            Throw
        End Try

        Dim Novo_Numero As Integer

        Try
            Novo_Numero = DR1.GetInt32(0)
        Catch
            Novo_Numero = 0
        End Try

        CD1.Close()

        Return Novo_Numero + 1
    End Function


End Class
