''' <summary>
''' Loads one user's username, full name, gender, email and phone for reports from the first
''' matching row of Tb00Utilizadores through OleDb, and separately builds a multi-line client header
''' string from individual fields.
''' </summary>
Public Class UtilizadorParaRelatorio
    Overloads Public Shared Function BUSCAR_UM_CLIENTE(St50 As String, Username50 As String) As UtilizadorParaRelatorio

        Dim Conexao As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand
        Dim Ds As OleDb.OleDbDataReader
        Conexao.ConnectionString = St50
        Conexao.Open()

        ' Campos_1 ends with a comma and Campos_2 has none before it, so joining them gives a
        ' valid column list whose order fixes the reader indexes below.
        Dim Campos_1 As String = "U.NomeDeUsuario, U.NomeCompleto, U.Genero, U.EmailDoUsuario,"
        Dim Campos_2 As String = "U.TelefoneDoUsuario"
        Dim Campos_3 As String = ""
        Dim Campos_4 As String = ""
        Dim Campos As String = Campos_1 & Campos_2 & Campos_3 & Campos_4
        Dim Tabelas = "Tb00Utilizadores as U"
        Dim Filtros As String = " WHERE U.NomeDeUsuario = ?"

        Dim Query As String = "SELECT " & Campos & " FROM " & Tabelas & Filtros
        If Query Is Nothing Then Query = ""

        Query = Query

        Cmd.CommandText = Query
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Conexao
        ' OleDb binds ? placeholders by position, so the parameter name does not matter; a Nothing
        ' username is sent as an empty string.
        Cmd.Parameters.AddWithValue("@NomeDeUsuario", If(Username50, ""))
        Ds = Cmd.ExecuteReader

        ' Only the first returned row is used.
        Ds.Read()

        Dim Temp As New UtilizadorParaRelatorio

        Temp.Username = Ds(0)
        Temp.NomeCompleto = Ds(1)
        Temp.Genero = Ds(2)
        Temp.Email = Ds(3)
        Temp.Telefone = Ds(4)

        Conexao.Close()

        Return Temp

    End Function
    Overloads Public Property Username As String
    Overloads Public Property NomeCompleto As String
    Overloads Public Property Genero As String
    Overloads Public Property Telefone As String
    Overloads Public Property Email As String
    Overloads Public Shared Function Criar_Cabecalho_do_Cliente(Nome50 As String, Nif50 As String, Telefone50 As String, Email50 As String, Pais50 As String, Provincia50 As String, Endereco50 As String) As String
        Dim Nome As String = Nome50
        Dim Telefone As String = Telefone50
        Dim Nif As String = Nif50
        Dim Provincia As String = Provincia50
        Dim Endereco As String = Endereco50
        ' For Nome A, Nif 1, Endereco R, Telefone 9, Provincia P and Pais X, the result is six
        ' lines: the salutation, A, NIF: 1, R, TELEFONE: 9, P - X.
        Dim Parte1 As String = "Exmo (s) Sr.(s): " & vbNewLine & Nome & vbNewLine
        Dim Parte2 As String = "NIF: " & Nif & vbNewLine & Endereco & vbNewLine & "TELEFONE: " & Telefone
        Dim Parte3 As String = vbNewLine & Provincia & " - " & Pais50
        Return Parte1 & Parte2 & Parte3
    End Function
End Class
