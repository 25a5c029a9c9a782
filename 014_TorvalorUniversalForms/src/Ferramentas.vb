Imports System.Data.OleDb

''' <summary>
''' Helpers that the screens import by the module's name.
''' </summary>
Public Module Ferramentas

    ''' <summary>
    ''' The latest login of any user, which the clock must not fall behind.
    ''' </summary>
    Public Function BUSCAR_DATA_DO_ULTIMO_LOGIN(ByVal St50 As String) As Date
        Dim Conexao As New OleDbConnection
        Dim Comando As New OleDbCommand
        Conexao.ConnectionString = St50
        Conexao.Open()
        Comando.CommandText = "SELECT MAX(LastLoginDate) FROM Tb00Utilizadores"
        Comando.CommandType = CommandType.Text
        Comando.Connection = Conexao
        Dim Leitor As OleDbDataReader = Comando.ExecuteReader
        Leitor.Read()
        Dim Resultado As Date = If(IsDBNull(Leitor(0)), Date.MinValue, CDate(Leitor(0)))
        Conexao.Close()
        Return Resultado
    End Function

End Module
